Option Strict Off
Option Explicit On

Partial Public Class DSetSELNEZO
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub U_PSRowChangeEventHandler(ByVal sender As Object, ByVal e As U_PSRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub U_SPR_CONFIRMRowChangeEventHandler(ByVal sender As Object, ByVal e As U_SPR_CONFIRMRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub U_SPR_VAL_OPRRowChangeEventHandler(ByVal sender As Object, ByVal e As U_SPR_VAL_OPRRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub U_SPR_RUBRowChangeEventHandler(ByVal sender As Object, ByVal e As U_SPR_RUBRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub U_DOGOVOR_IN_PARTRowChangeEventHandler(ByVal sender As Object, ByVal e As U_DOGOVOR_IN_PARTRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub U_PS_MODRowChangeEventHandler(ByVal sender As Object, ByVal e As U_PS_MODRowChangeEvent)
    
    Partial Public Class U_PSDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_PSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "U_PS"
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
        Public ReadOnly Property SELECT_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSELECT_FLAG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS_ID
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
        Public ReadOnly Property KVALKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVALK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VALW__NAMEVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALW__NAMEV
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
        Public ReadOnly Property D_ENDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_END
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
        Public ReadOnly Property DKORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDKOR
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
        Public ReadOnly Property F2_R3_G10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R3_G10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_OLDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_OLD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_DRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_DR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PS_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PS_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R61_G4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R61_G4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R62_G1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R62_G1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R62_G2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R62_G2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R63_USLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R63_USL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R64_USLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R64_USL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_MFKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_MFK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_EBRRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_EBRR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_MBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_MB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_DMFOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_DMFO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R65_KREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R65_KRED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R66_INVESTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R66_INVEST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R67_SUMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R67_SUM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_R61_USLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_R61_USL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_R62_SROKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_R62_SROK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_R63_D_LIST2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_R63_D_LIST2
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
        Public ReadOnly Property INNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property OGRNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOGRN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DGRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDGR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property REGIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PUNKTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPUNKT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property STREETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTREET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property HOUSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOUSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KORPUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKORPUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property OFFICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOFFICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VID_USLUGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVID_USLUG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOGOVOR__PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOGOVOR__PRIM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IN_PART__NAMEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PART__NAMEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IN_PART__KODSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PART__KODS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property OKSMT__NAMESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOKSMT__NAMES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IN_PART__INNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PART__INN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IN_PART__ADRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PART__ADRES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IN_PART__TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PART__TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_UPOLNOMR1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_UPOLNOMR1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__FIO_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__FIO_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__DOL_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__DOL_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__PRIM_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__PRIM_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_UPOLNOMR2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_UPOLNOMR2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__FIO_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__FIO_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__DOL_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__DOL_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__PRIM_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__PRIM_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_UPOLNOMBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_UPOLNOMB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__FIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__FIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__DOLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__DOL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__N_PECHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__N_PECH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__PRIM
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
        Public ReadOnly Property F2_R62_G3_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R62_G3_DATE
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
        Public ReadOnly Property D_PRED_PEREOFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED_PEREOF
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
        Public ReadOnly Property NAMEB_OFORMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEB_OFORM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TYPE_DOC_PREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE_DOC_PRED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DATE_DOC_PREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATE_DOC_PRED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TYPE_PS_NAPRAVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE_PS_NAPRAV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DATE_PS_NAPRAVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATE_PS_NAPRAV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R8_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R8_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R9_1_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R9_1_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R9_1_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R9_1_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_OFORM_PEREVODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_OFORM_PEREVOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_VBK_R7_2_1_PRIZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_VBK_R7_2_1_PRIZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_VBK_R7_2_2_DAYSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_VBK_R7_2_2_DAYS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_RAZRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_RAZR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_RAZRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_RAZR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VALK_RAZRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALK_RAZR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMK_RAZRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMK_RAZR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_END_RAZRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_END_RAZR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IN_PART__PRIZ_AFFILIATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PART__PRIZ_AFFILIATED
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As U_PSRow
            Get
                Return CType(Me.Rows(index),U_PSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_PSRowChanging As U_PSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_PSRowChanged As U_PSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_PSRowDeleting As U_PSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_PSRowDeleted As U_PSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As U_PSDataTable = CType(MyBase.Clone,U_PSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New U_PSDataTable()
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class U_PSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As U_PSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As U_PSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As U_PSRow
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
    
    Partial Public Class U_SPR_CONFIRMDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_SPR_CONFIRMRow)
        
        Private columnSELECT_FLAG As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnSPR_ID As Global.System.Data.DataColumn
        
        Private columnD_PRED As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnKODD As Global.System.Data.DataColumn
        
        Private columnDIRECTION As Global.System.Data.DataColumn
        
        Private columnD_DOC As Global.System.Data.DataColumn
        
        Private columnN_GTD As Global.System.Data.DataColumn
        
        Private columnVALP As Global.System.Data.DataColumn
        
        Private columnSUMP As Global.System.Data.DataColumn
        
        Private columnVALK As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnD_PRED_BANK As Global.System.Data.DataColumn
        
        Private columnPS__N_PS As Global.System.Data.DataColumn
        
        Private columnKOR As Global.System.Data.DataColumn
        
        Private columnKKURS As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnTYPE As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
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
        
        Private columnPRIZ_POST As Global.System.Data.DataColumn
        
        Private columnD_OZHID As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnPRIM_VBK As Global.System.Data.DataColumn
        
        Private columnD_IZM_FOR_KOR As Global.System.Data.DataColumn
        
        Private columnSUMP_OZHID As Global.System.Data.DataColumn
        
        Private columnSUMK_OZHID As Global.System.Data.DataColumn
        
        Private columnPR_N_RAZDEL_VBK As Global.System.Data.DataColumn
        
        Private columnPR_NOT_SALDO As Global.System.Data.DataColumn
        
        Private columnPRIM_VBK_GR12 As Global.System.Data.DataColumn
        
        Private columnKOR_GTD As Global.System.Data.DataColumn
        
        Private columnPR_911 As Global.System.Data.DataColumn
        
        Private columnN_KOR As Global.System.Data.DataColumn
        
        Private columnD_SPR_PREV As Global.System.Data.DataColumn
        
        Private columnPR_NEVOZVR As Global.System.Data.DataColumn
        
        Private columnPR_PROC_PLAT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "U_SPR_CONFIRM"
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
        Public ReadOnly Property SELECT_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSELECT_FLAG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS_ID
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
        Public ReadOnly Property D_PREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED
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
        Public ReadOnly Property D_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_DOC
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
        Public ReadOnly Property D_PRED_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED_BANK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PS__N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS__N_PS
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
        Public ReadOnly Property KKURSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKKURS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DKORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDKOR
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
        Public ReadOnly Property UPOLNOMR__FIO_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__FIO_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__DOL_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__DOL_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__PRIM_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__PRIM_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__FIO_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__FIO_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__DOL_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__DOL_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__PRIM_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__PRIM_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__FIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__FIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__DOLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__DOL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__N_PECHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__N_PECH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__PRIM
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
        Public ReadOnly Property PS__UNI_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS__UNI_ID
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
        Public ReadOnly Property PRIM_VBKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM_VBK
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
        Public ReadOnly Property PR_NOT_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_NOT_SALDO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent U_SPR_CONFIRMRowDeleted(Me, New U_SPR_CONFIRMRowChangeEvent(CType(e.Row,U_SPR_CONFIRMRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent U_SPR_CONFIRMRowDeleting(Me, New U_SPR_CONFIRMRowChangeEvent(CType(e.Row,U_SPR_CONFIRMRow), e.Action))
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class U_SPR_CONFIRMRow
        Inherits Global.System.Data.DataRow
        
        Private tableU_SPR_CONFIRM As U_SPR_CONFIRMDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableU_SPR_CONFIRM = CType(Me.Table,U_SPR_CONFIRMDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SELECT_FLAG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.SELECT_FLAGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SELECT_FLAG' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.SELECT_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PS_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS_ID' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.SPR_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_ID' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.SPR_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.D_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.D_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.NPPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODD() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.KODDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODD' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.KODDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DIRECTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.DIRECTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DIRECTION' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.DIRECTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_DOC() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.D_DOCColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_DOC' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.D_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_GTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.N_GTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_GTD' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.N_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALP() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.VALPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALP' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.VALPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.SUMPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMP' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.SUMPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.VALKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.SUMKColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.SUMKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.D_PRED_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_BANK' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.D_PRED_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PS__N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__N_PS' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PS__N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.KORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KKURS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.KKURSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KKURS' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.KKURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DKOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.DKORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DKOR' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.DKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__FIO_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__FIO_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__FIO_R1' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__FIO_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__DOL_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__DOL_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__DOL_R1' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__DOL_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__PRIM_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__PRIM_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__PRIM_R1' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__PRIM_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__FIO_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__FIO_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__FIO_R2' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__FIO_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__DOL_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__DOL_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__DOL_R2' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__DOL_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__PRIM_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__PRIM_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__PRIM_R2' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMR__PRIM_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__FIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMB__FIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__FIO' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMB__FIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__DOL() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMB__DOLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__DOL' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMB__DOLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__N_PECH() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMB__N_PECHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__N_PECH' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMB__N_PECHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UPOLNOMB__PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__PRIM' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UPOLNOMB__PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PS__UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__UNI_ID' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PS__UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PRIZ_138Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_138' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PRIZ_138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_POST() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PRIZ_POSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_POST' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PRIZ_POSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_OZHID() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.D_OZHIDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OZHID' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.D_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.KODSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODS' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.KODSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_VBK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PRIM_VBKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_VBK' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PRIM_VBKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_IZM_FOR_KOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.D_IZM_FOR_KORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_IZM_FOR_KOR' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.D_IZM_FOR_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP_OZHID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.SUMP_OZHIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMP_OZHID' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.SUMP_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_OZHID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.SUMK_OZHIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_OZHID' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.SUMK_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_N_RAZDEL_VBK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PR_N_RAZDEL_VBKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_N_RAZDEL_VBK' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PR_N_RAZDEL_VBKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_NOT_SALDO() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PR_NOT_SALDOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_NOT_SALDO' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PR_NOT_SALDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_VBK_GR12() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PRIM_VBK_GR12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_VBK_GR12' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PRIM_VBK_GR12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR_GTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.KOR_GTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR_GTD' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.KOR_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_911() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PR_911Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_911' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PR_911Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.N_KORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KOR' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.N_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_SPR_PREV() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.D_SPR_PREVColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SPR_PREV' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.D_SPR_PREVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_NEVOZVR() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PR_NEVOZVRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_NEVOZVR' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PR_NEVOZVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_PROC_PLAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_CONFIRM.PR_PROC_PLATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_PROC_PLAT' в таблице 'U_SPR_CONFIRM' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_CONFIRM.PR_PROC_PLATColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class U_SPR_CONFIRMRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As U_SPR_CONFIRMRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As U_SPR_CONFIRMRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As U_SPR_CONFIRMRow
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
    
    Partial Public Class U_SPR_VAL_OPRDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_SPR_VAL_OPRRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "U_SPR_VAL_OPR"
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
        Public ReadOnly Property SELECT_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSELECT_FLAG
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
        Public ReadOnly Property D_PREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED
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
        Public ReadOnly Property N_UVEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_UVED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET__N_SCHETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__N_SCHET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_SPRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_SPR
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
        Public ReadOnly Property KODOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODOP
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
        Public ReadOnly Property D_PRED_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED_BANK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PS__N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS__N_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_ZAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_ZA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_ZAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_ZA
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
        Public ReadOnly Property DKORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDKOR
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
        Public ReadOnly Property SCHET__KODVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__KODV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET__D_OPENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__D_OPEN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET__PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__PRIM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET__TYPE_SCHET_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__TYPE_SCHET_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__FIO_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__FIO_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__DOL_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__DOL_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__PRIM_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__PRIM_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__FIO_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__FIO_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__DOL_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__DOL_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__PRIM_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__PRIM_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__FIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__FIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__DOLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__DOL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__N_PECHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__N_PECH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__PRIM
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
        Public ReadOnly Property PS__UNI_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS__UNI_ID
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
        Public ReadOnly Property KODS_IN_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODS_IN_BANK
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
        Public ReadOnly Property D_UVEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_UVED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_DOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_DOG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_DOGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_DOG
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
        Public ReadOnly Property N_KORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_KOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_AVANSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_AVANS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_PRED_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_PRED_DOC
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As U_SPR_VAL_OPRRow
            Get
                Return CType(Me.Rows(index),U_SPR_VAL_OPRRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_SPR_VAL_OPRRowChanging As U_SPR_VAL_OPRRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_SPR_VAL_OPRRowChanged As U_SPR_VAL_OPRRowChangeEventHandler
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class U_SPR_VAL_OPRRow
        Inherits Global.System.Data.DataRow
        
        Private tableU_SPR_VAL_OPR As U_SPR_VAL_OPRDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableU_SPR_VAL_OPR = CType(Me.Table,U_SPR_VAL_OPRDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SELECT_FLAG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SELECT_FLAGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SELECT_FLAG' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SELECT_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SPR_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_ID' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SPR_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.NPPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_UVED() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.N_UVEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_UVED' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.N_UVEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__N_SCHET() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SCHET__N_SCHETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__N_SCHET' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SCHET__N_SCHETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_SPR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_SPRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SPR' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_SPRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DIRECTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.DIRECTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DIRECTION' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.DIRECTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.KODOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODOP' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.KODOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALP() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.VALPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALP' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.VALPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SUMPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMP' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SUMPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.VALKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SUMKColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SUMKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_PRED_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_BANK' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_PRED_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.PS__N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__N_PS' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.PS__N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_ZA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_ZAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_ZA' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_ZAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_ZA() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.N_ZAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_ZA' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.N_ZAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KKURS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.KKURSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KKURS' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.KKURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DKOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.DKORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DKOR' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.DKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__KODV() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SCHET__KODVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__KODV' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SCHET__KODVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__D_OPEN() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SCHET__D_OPENColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__D_OPEN' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SCHET__D_OPENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SCHET__PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__PRIM' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SCHET__PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__TYPE_SCHET_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.SCHET__TYPE_SCHET_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__TYPE_SCHET_ID' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.SCHET__TYPE_SCHET_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__FIO_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__FIO_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__FIO_R1' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__FIO_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__DOL_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__DOL_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__DOL_R1' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__DOL_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__PRIM_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__PRIM_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__PRIM_R1' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__PRIM_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__FIO_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__FIO_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__FIO_R2' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__FIO_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__DOL_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__DOL_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__DOL_R2' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__DOL_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__PRIM_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__PRIM_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__PRIM_R2' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMR__PRIM_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__FIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMB__FIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__FIO' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMB__FIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__DOL() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMB__DOLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__DOL' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMB__DOLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__N_PECH() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMB__N_PECHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__N_PECH' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMB__N_PECHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UPOLNOMB__PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__PRIM' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UPOLNOMB__PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.PS__UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__UNI_ID' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.PS__UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.PRIZ_138Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_138' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.PRIZ_138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODS_IN_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.KODS_IN_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODS_IN_BANK' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.KODS_IN_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.KORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UVED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_UVEDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UVED' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_UVEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.N_DOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DOG' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.N_DOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_DOG() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_DOGColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_DOG' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_DOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_OZHID() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_OZHIDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OZHID' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_IZM_FOR_KOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_IZM_FOR_KORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_IZM_FOR_KOR' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_IZM_FOR_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_SPR_DR_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_SPR_DR_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SPR_DR_BANK' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_SPR_DR_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.N_KORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KOR' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.N_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AVANS() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.D_AVANSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AVANS' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.D_AVANSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_PRED_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_VAL_OPR.PR_PRED_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_PRED_DOC' в таблице 'U_SPR_VAL_OPR' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_VAL_OPR.PR_PRED_DOCColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class U_SPR_VAL_OPRRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As U_SPR_VAL_OPRRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As U_SPR_VAL_OPRRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As U_SPR_VAL_OPRRow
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
    
    Partial Public Class U_SPR_RUBDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_SPR_RUBRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "U_SPR_RUB"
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
        Public ReadOnly Property SELECT_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSELECT_FLAG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET_ID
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
        Public ReadOnly Property D_PREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED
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
        Public ReadOnly Property D_ZACHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_ZACH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET__N_SCHETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__N_SCHET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KODOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_RUBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_RUB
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
        Public ReadOnly Property SUM_VALKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_VALK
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
        Public ReadOnly Property PS__N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS__N_PS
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
        Public ReadOnly Property DKORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDKOR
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
        Public ReadOnly Property SCHET__KODVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__KODV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET__D_OPENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__D_OPEN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET__PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__PRIM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SCHET__TYPE_SCHET_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCHET__TYPE_SCHET_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__FIO_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__FIO_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__DOL_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__DOL_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__PRIM_R1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__PRIM_R1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__FIO_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__FIO_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__DOL_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__DOL_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMR__PRIM_R2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMR__PRIM_R2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__FIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__FIO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__DOLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__DOL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__N_PECHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__N_PECH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UPOLNOMB__PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPOLNOMB__PRIM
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
        Public ReadOnly Property PS__UNI_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS__UNI_ID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As U_SPR_RUBRow
            Get
                Return CType(Me.Rows(index),U_SPR_RUBRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_SPR_RUBRowChanging As U_SPR_RUBRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_SPR_RUBRowChanged As U_SPR_RUBRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_SPR_RUBRowDeleting As U_SPR_RUBRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_SPR_RUBRowDeleted As U_SPR_RUBRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As U_SPR_RUBDataTable = CType(MyBase.Clone,U_SPR_RUBDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New U_SPR_RUBDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSELECT_FLAG = MyBase.Columns("SELECT_FLAG")
            Me.columnSCHET_ID = MyBase.Columns("SCHET_ID")
            Me.columnSPR_ID = MyBase.Columns("SPR_ID")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnD_ZACH = MyBase.Columns("D_ZACH")
            Me.columnSCHET__N_SCHET = MyBase.Columns("SCHET__N_SCHET")
            Me.columnKODOP = MyBase.Columns("KODOP")
            Me.columnSUM_RUB = MyBase.Columns("SUM_RUB")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUM_VALK = MyBase.Columns("SUM_VALK")
            Me.columnD_PRED_BANK = MyBase.Columns("D_PRED_BANK")
            Me.columnPS__N_PS = MyBase.Columns("PS__N_PS")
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
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class U_SPR_RUBRow
        Inherits Global.System.Data.DataRow
        
        Private tableU_SPR_RUB As U_SPR_RUBDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableU_SPR_RUB = CType(Me.Table,U_SPR_RUBDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SELECT_FLAG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SELECT_FLAGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SELECT_FLAG' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SELECT_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SCHET_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET_ID' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SCHET_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SPR_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_ID' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SPR_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.D_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.D_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.NPPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_ZACH() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.D_ZACHColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_ZACH' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.D_ZACHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__N_SCHET() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SCHET__N_SCHETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__N_SCHET' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SCHET__N_SCHETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.KODOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODOP' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.KODOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_RUB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SUM_RUBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_RUB' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SUM_RUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.VALKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_VALK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SUM_VALKColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_VALK' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SUM_VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.D_PRED_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_BANK' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.D_PRED_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.PS__N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__N_PS' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.PS__N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KKURS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.KKURSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KKURS' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.KKURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DKOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.DKORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DKOR' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.DKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__KODV() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SCHET__KODVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__KODV' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SCHET__KODVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__D_OPEN() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SCHET__D_OPENColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__D_OPEN' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SCHET__D_OPENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SCHET__PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__PRIM' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SCHET__PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SCHET__TYPE_SCHET_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.SCHET__TYPE_SCHET_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SCHET__TYPE_SCHET_ID' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.SCHET__TYPE_SCHET_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__FIO_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMR__FIO_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__FIO_R1' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMR__FIO_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__DOL_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMR__DOL_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__DOL_R1' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMR__DOL_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__PRIM_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMR__PRIM_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__PRIM_R1' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMR__PRIM_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__FIO_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMR__FIO_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__FIO_R2' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMR__FIO_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__DOL_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMR__DOL_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__DOL_R2' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMR__DOL_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__PRIM_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMR__PRIM_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__PRIM_R2' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMR__PRIM_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__FIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMB__FIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__FIO' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMB__FIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__DOL() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMB__DOLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__DOL' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMB__DOLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__N_PECH() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMB__N_PECHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__N_PECH' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMB__N_PECHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UPOLNOMB__PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__PRIM' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UPOLNOMB__PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_SPR_RUB.PS__UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__UNI_ID' в таблице 'U_SPR_RUB' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_SPR_RUB.PS__UNI_IDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class U_SPR_RUBRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As U_SPR_RUBRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As U_SPR_RUBRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As U_SPR_RUBRow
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
    
    Partial Public Class U_DOGOVOR_IN_PARTDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_DOGOVOR_IN_PARTRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As U_DOGOVOR_IN_PARTDataTable = CType(MyBase.Clone,U_DOGOVOR_IN_PARTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New U_DOGOVOR_IN_PARTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnIN_PART__NAMEP = MyBase.Columns("IN_PART__NAMEP")
            Me.columnIN_PART__KODS = MyBase.Columns("IN_PART__KODS")
            Me.columnOKSMT__NAMES = MyBase.Columns("OKSMT__NAMES")
            Me.columnIN_PART__INN = MyBase.Columns("IN_PART__INN")
            Me.columnIN_PART__ADRES = MyBase.Columns("IN_PART__ADRES")
            Me.columnIN_PART__TYPE = MyBase.Columns("IN_PART__TYPE")
            Me.columnPS__UNI_ID = MyBase.Columns("PS__UNI_ID")
            Me.columnDOGOVOR__UNI_ID = MyBase.Columns("DOGOVOR__UNI_ID")
            Me.columnIN_PART__PRIZ_AFFILIATED = MyBase.Columns("IN_PART__PRIZ_AFFILIATED")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_PS)
            Me.columnIN_PART__NAMEP = New Global.System.Data.DataColumn("IN_PART__NAMEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART__NAMEP)
            Me.columnIN_PART__KODS = New Global.System.Data.DataColumn("IN_PART__KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART__KODS)
            Me.columnOKSMT__NAMES = New Global.System.Data.DataColumn("OKSMT__NAMES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOKSMT__NAMES)
            Me.columnIN_PART__INN = New Global.System.Data.DataColumn("IN_PART__INN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART__INN)
            Me.columnIN_PART__ADRES = New Global.System.Data.DataColumn("IN_PART__ADRES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART__ADRES)
            Me.columnIN_PART__TYPE = New Global.System.Data.DataColumn("IN_PART__TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART__TYPE)
            Me.columnPS__UNI_ID = New Global.System.Data.DataColumn("PS__UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS__UNI_ID)
            Me.columnDOGOVOR__UNI_ID = New Global.System.Data.DataColumn("DOGOVOR__UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOGOVOR__UNI_ID)
            Me.columnIN_PART__PRIZ_AFFILIATED = New Global.System.Data.DataColumn("IN_PART__PRIZ_AFFILIATED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_PART__PRIZ_AFFILIATED)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New U_DOGOVOR_IN_PARTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(U_DOGOVOR_IN_PARTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent U_DOGOVOR_IN_PARTRowChanged(Me, New U_DOGOVOR_IN_PARTRowChangeEvent(CType(e.Row,U_DOGOVOR_IN_PARTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent U_DOGOVOR_IN_PARTRowChanging(Me, New U_DOGOVOR_IN_PARTRowChangeEvent(CType(e.Row,U_DOGOVOR_IN_PARTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent U_DOGOVOR_IN_PARTRowDeleted(Me, New U_DOGOVOR_IN_PARTRowChangeEvent(CType(e.Row,U_DOGOVOR_IN_PARTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent U_DOGOVOR_IN_PARTRowDeleting(Me, New U_DOGOVOR_IN_PARTRowChangeEvent(CType(e.Row,U_DOGOVOR_IN_PARTRow), e.Action))
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class U_DOGOVOR_IN_PARTRow
        Inherits Global.System.Data.DataRow
        
        Private tableU_DOGOVOR_IN_PART As U_DOGOVOR_IN_PARTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableU_DOGOVOR_IN_PART = CType(Me.Table,U_DOGOVOR_IN_PARTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.PS_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS_ID' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__NAMEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__NAMEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART__NAMEP' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__NAMEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__KODS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__KODSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART__KODS' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__KODSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OKSMT__NAMES() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.OKSMT__NAMESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OKSMT__NAMES' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.OKSMT__NAMESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__INN() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__INNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART__INN' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__INNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__ADRES() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__ADRESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART__ADRES' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__ADRESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART__TYPE' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.PS__UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__UNI_ID' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.PS__UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOGOVOR__UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.DOGOVOR__UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOGOVOR__UNI_ID' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.DOGOVOR__UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__PRIZ_AFFILIATED() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__PRIZ_AFFILIATEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART__PRIZ_AFFILIATED' в таблице 'U_DOGOVOR_IN_PART' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_DOGOVOR_IN_PART.IN_PART__PRIZ_AFFILIATEDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class U_DOGOVOR_IN_PARTRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As U_DOGOVOR_IN_PARTRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As U_DOGOVOR_IN_PARTRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As U_DOGOVOR_IN_PARTRow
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
    
    Partial Public Class U_PS_MODDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_PS_MODRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "U_PS_MOD"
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
        Public ReadOnly Property PS__N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS__N_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PS_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PS_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PS_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_DOC_PEREOFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_DOC_PEREOF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_SIGN_PEREOFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_SIGN_PEREOF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PRED_PEREOFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED_PEREOF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIZ_PEREOFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIZ_PEREOF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_END_PREVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_END_PREV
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
        Public ReadOnly Property UNI_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNI_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PS__UNI_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS__UNI_ID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As U_PS_MODRow
            Get
                Return CType(Me.Rows(index),U_PS_MODRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As U_PS_MODDataTable = CType(MyBase.Clone,U_PS_MODDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New U_PS_MODDataTable()
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class U_PS_MODRow
        Inherits Global.System.Data.DataRow
        
        Private tableU_PS_MOD As U_PS_MODDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableU_PS_MOD = CType(Me.Table,U_PS_MODDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.PS__N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__N_PS' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.PS__N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.PS_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS_ID' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS_MOD() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.N_PS_MODColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS_MOD' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.N_PS_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PS_MOD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.D_PS_MODColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PS_MOD' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.D_PS_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DOC_PEREOF() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.N_DOC_PEREOFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DOC_PEREOF' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.N_DOC_PEREOFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_SIGN_PEREOF() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.D_SIGN_PEREOFColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SIGN_PEREOF' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.D_SIGN_PEREOFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_PEREOF() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.D_PRED_PEREOFColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_PEREOF' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.D_PRED_PEREOFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_PEREOF() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.PRIZ_PEREOFColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_PEREOF' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.PRIZ_PEREOFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_END_PREV() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.D_END_PREVColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END_PREV' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.D_END_PREVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS__UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_PS_MOD.PS__UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS__UNI_ID' в таблице 'U_PS_MOD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS_MOD.PS__UNI_IDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class U_PS_MODRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As U_PS_MODRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As U_PS_MODRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As U_PS_MODRow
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
