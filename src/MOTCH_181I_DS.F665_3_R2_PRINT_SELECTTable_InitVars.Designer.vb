Option Strict Off
Option Explicit On

Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F665_3_R2_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F665_3_R2_PRINT_SELECTRow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnYEAR As Global.System.Data.DataColumn
        
        Private columnMONTH As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnVALK_1 As Global.System.Data.DataColumn
        
        Private columnVALK_2 As Global.System.Data.DataColumn
        
        Private columnVALK_3 As Global.System.Data.DataColumn
        
        Private columnVALK_4 As Global.System.Data.DataColumn
        
        Private columnVALK_5 As Global.System.Data.DataColumn
        
        Private columnVALK_6 As Global.System.Data.DataColumn
        
        Private columnNAMEV_1 As Global.System.Data.DataColumn
        
        Private columnNAMEV_2 As Global.System.Data.DataColumn
        
        Private columnNAMEV_3 As Global.System.Data.DataColumn
        
        Private columnNAMEV_4 As Global.System.Data.DataColumn
        
        Private columnNAMEV_5 As Global.System.Data.DataColumn
        
        Private columnNAMEV_6 As Global.System.Data.DataColumn
        
        Private columnS2010_1 As Global.System.Data.DataColumn
        
        Private columnS2010_2 As Global.System.Data.DataColumn
        
        Private columnS2010_3 As Global.System.Data.DataColumn
        
        Private columnS2010_4 As Global.System.Data.DataColumn
        
        Private columnS2010_5 As Global.System.Data.DataColumn
        
        Private columnS2010_6 As Global.System.Data.DataColumn
        
        Private columnS2020_1 As Global.System.Data.DataColumn
        
        Private columnS2020_2 As Global.System.Data.DataColumn
        
        Private columnS2020_3 As Global.System.Data.DataColumn
        
        Private columnS2020_4 As Global.System.Data.DataColumn
        
        Private columnS2020_5 As Global.System.Data.DataColumn
        
        Private columnS2020_6 As Global.System.Data.DataColumn
        
        Private columnS2021_1 As Global.System.Data.DataColumn
        
        Private columnS2021_2 As Global.System.Data.DataColumn
        
        Private columnS2021_3 As Global.System.Data.DataColumn
        
        Private columnS2021_4 As Global.System.Data.DataColumn
        
        Private columnS2021_5 As Global.System.Data.DataColumn
        
        Private columnS2021_6 As Global.System.Data.DataColumn
        
        Private columnS2030_1 As Global.System.Data.DataColumn
        
        Private columnS2030_2 As Global.System.Data.DataColumn
        
        Private columnS2030_3 As Global.System.Data.DataColumn
        
        Private columnS2030_4 As Global.System.Data.DataColumn
        
        Private columnS2030_5 As Global.System.Data.DataColumn
        
        Private columnS2030_6 As Global.System.Data.DataColumn
        
        Private columnS2040_1 As Global.System.Data.DataColumn
        
        Private columnS2040_2 As Global.System.Data.DataColumn
        
        Private columnS2040_3 As Global.System.Data.DataColumn
        
        Private columnS2040_4 As Global.System.Data.DataColumn
        
        Private columnS2040_5 As Global.System.Data.DataColumn
        
        Private columnS2040_6 As Global.System.Data.DataColumn
        
        Private columnS2050_1 As Global.System.Data.DataColumn
        
        Private columnS2050_2 As Global.System.Data.DataColumn
        
        Private columnS2050_3 As Global.System.Data.DataColumn
        
        Private columnS2050_4 As Global.System.Data.DataColumn
        
        Private columnS2050_5 As Global.System.Data.DataColumn
        
        Private columnS2050_6 As Global.System.Data.DataColumn
        
        Private columnS2060_1 As Global.System.Data.DataColumn
        
        Private columnS2060_2 As Global.System.Data.DataColumn
        
        Private columnS2060_3 As Global.System.Data.DataColumn
        
        Private columnS2060_4 As Global.System.Data.DataColumn
        
        Private columnS2060_5 As Global.System.Data.DataColumn
        
        Private columnS2060_6 As Global.System.Data.DataColumn
        
        Private columnS2070_1 As Global.System.Data.DataColumn
        
        Private columnS2070_2 As Global.System.Data.DataColumn
        
        Private columnS2070_3 As Global.System.Data.DataColumn
        
        Private columnS2070_4 As Global.System.Data.DataColumn
        
        Private columnS2070_5 As Global.System.Data.DataColumn
        
        Private columnS2070_6 As Global.System.Data.DataColumn
        
        Private columnS2071_1 As Global.System.Data.DataColumn
        
        Private columnS2071_2 As Global.System.Data.DataColumn
        
        Private columnS2071_3 As Global.System.Data.DataColumn
        
        Private columnS2071_4 As Global.System.Data.DataColumn
        
        Private columnS2071_5 As Global.System.Data.DataColumn
        
        Private columnS2071_6 As Global.System.Data.DataColumn
        
        Private columnS2072_1 As Global.System.Data.DataColumn
        
        Private columnS2072_2 As Global.System.Data.DataColumn
        
        Private columnS2072_3 As Global.System.Data.DataColumn
        
        Private columnS2072_4 As Global.System.Data.DataColumn
        
        Private columnS2072_5 As Global.System.Data.DataColumn
        
        Private columnS2072_6 As Global.System.Data.DataColumn
        
        Private columnS2073_1 As Global.System.Data.DataColumn
        
        Private columnS2073_2 As Global.System.Data.DataColumn
        
        Private columnS2073_3 As Global.System.Data.DataColumn
        
        Private columnS2073_4 As Global.System.Data.DataColumn
        
        Private columnS2073_5 As Global.System.Data.DataColumn
        
        Private columnS2073_6 As Global.System.Data.DataColumn
        
        Private columnS2080_1 As Global.System.Data.DataColumn
        
        Private columnS2080_2 As Global.System.Data.DataColumn
        
        Private columnS2080_3 As Global.System.Data.DataColumn
        
        Private columnS2080_4 As Global.System.Data.DataColumn
        
        Private columnS2080_5 As Global.System.Data.DataColumn
        
        Private columnS2080_6 As Global.System.Data.DataColumn
        
        Private columnS2090_1 As Global.System.Data.DataColumn
        
        Private columnS2090_2 As Global.System.Data.DataColumn
        
        Private columnS2090_3 As Global.System.Data.DataColumn
        
        Private columnS2090_4 As Global.System.Data.DataColumn
        
        Private columnS2090_5 As Global.System.Data.DataColumn
        
        Private columnS2090_6 As Global.System.Data.DataColumn
        
        Private columnS2100_1 As Global.System.Data.DataColumn
        
        Private columnS2100_2 As Global.System.Data.DataColumn
        
        Private columnS2100_3 As Global.System.Data.DataColumn
        
        Private columnS2100_4 As Global.System.Data.DataColumn
        
        Private columnS2100_5 As Global.System.Data.DataColumn
        
        Private columnS2100_6 As Global.System.Data.DataColumn
        
        Private columnS2110_1 As Global.System.Data.DataColumn
        
        Private columnS2110_2 As Global.System.Data.DataColumn
        
        Private columnS2110_3 As Global.System.Data.DataColumn
        
        Private columnS2110_4 As Global.System.Data.DataColumn
        
        Private columnS2110_5 As Global.System.Data.DataColumn
        
        Private columnS2110_6 As Global.System.Data.DataColumn
        
        Private columnS2111_1 As Global.System.Data.DataColumn
        
        Private columnS2111_2 As Global.System.Data.DataColumn
        
        Private columnS2111_3 As Global.System.Data.DataColumn
        
        Private columnS2111_4 As Global.System.Data.DataColumn
        
        Private columnS2111_5 As Global.System.Data.DataColumn
        
        Private columnS2111_6 As Global.System.Data.DataColumn
        
        Private columnS2112_1 As Global.System.Data.DataColumn
        
        Private columnS2112_2 As Global.System.Data.DataColumn
        
        Private columnS2112_3 As Global.System.Data.DataColumn
        
        Private columnS2112_4 As Global.System.Data.DataColumn
        
        Private columnS2112_5 As Global.System.Data.DataColumn
        
        Private columnS2112_6 As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnUID_LOGIN As Global.System.Data.DataColumn
        
        Private columnUID_NAME As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddF665_3_R2_PRINT_SELECTRow( _
                    ByVal BANK_ID As Integer,  _
                    ByVal YEAR As String,  _
                    ByVal MONTH As String,  _
                    ByVal NPP As Integer,  _
                    ByVal VALK_1 As String,  _
                    ByVal VALK_2 As String,  _
                    ByVal VALK_3 As String,  _
                    ByVal VALK_4 As String,  _
                    ByVal VALK_5 As String,  _
                    ByVal VALK_6 As String,  _
                    ByVal NAMEV_1 As String,  _
                    ByVal NAMEV_2 As String,  _
                    ByVal NAMEV_3 As String,  _
                    ByVal NAMEV_4 As String,  _
                    ByVal NAMEV_5 As String,  _
                    ByVal NAMEV_6 As String,  _
                    ByVal S2010_1 As Decimal,  _
                    ByVal S2010_2 As Decimal,  _
                    ByVal S2010_3 As Decimal,  _
                    ByVal S2010_4 As Decimal,  _
                    ByVal S2010_5 As Decimal,  _
                    ByVal S2010_6 As Decimal,  _
                    ByVal S2020_1 As Decimal,  _
                    ByVal S2020_2 As Decimal,  _
                    ByVal S2020_3 As Decimal,  _
                    ByVal S2020_4 As Decimal,  _
                    ByVal S2020_5 As Decimal,  _
                    ByVal S2020_6 As Decimal,  _
                    ByVal S2021_1 As Decimal,  _
                    ByVal S2021_2 As Decimal,  _
                    ByVal S2021_3 As Decimal,  _
                    ByVal S2021_4 As Decimal,  _
                    ByVal S2021_5 As Decimal,  _
                    ByVal S2021_6 As Decimal,  _
                    ByVal S2030_1 As Decimal,  _
                    ByVal S2030_2 As Decimal,  _
                    ByVal S2030_3 As Decimal,  _
                    ByVal S2030_4 As Decimal,  _
                    ByVal S2030_5 As Decimal,  _
                    ByVal S2030_6 As Decimal,  _
                    ByVal S2040_1 As Decimal,  _
                    ByVal S2040_2 As Decimal,  _
                    ByVal S2040_3 As Decimal,  _
                    ByVal S2040_4 As Decimal,  _
                    ByVal S2040_5 As Decimal,  _
                    ByVal S2040_6 As Decimal,  _
                    ByVal S2050_1 As Decimal,  _
                    ByVal S2050_2 As Decimal,  _
                    ByVal S2050_3 As Decimal,  _
                    ByVal S2050_4 As Decimal,  _
                    ByVal S2050_5 As Decimal,  _
                    ByVal S2050_6 As Decimal,  _
                    ByVal S2060_1 As Decimal,  _
                    ByVal S2060_2 As Decimal,  _
                    ByVal S2060_3 As Decimal,  _
                    ByVal S2060_4 As Decimal,  _
                    ByVal S2060_5 As Decimal,  _
                    ByVal S2060_6 As Decimal,  _
                    ByVal S2070_1 As Decimal,  _
                    ByVal S2070_2 As Decimal,  _
                    ByVal S2070_3 As Decimal,  _
                    ByVal S2070_4 As Decimal,  _
                    ByVal S2070_5 As Decimal,  _
                    ByVal S2070_6 As Decimal,  _
                    ByVal S2071_1 As Decimal,  _
                    ByVal S2071_2 As Decimal,  _
                    ByVal S2071_3 As Decimal,  _
                    ByVal S2071_4 As Decimal,  _
                    ByVal S2071_5 As Decimal,  _
                    ByVal S2071_6 As Decimal,  _
                    ByVal S2072_1 As Decimal,  _
                    ByVal S2072_2 As Decimal,  _
                    ByVal S2072_3 As Decimal,  _
                    ByVal S2072_4 As Decimal,  _
                    ByVal S2072_5 As Decimal,  _
                    ByVal S2072_6 As Decimal,  _
                    ByVal S2073_1 As Decimal,  _
                    ByVal S2073_2 As Decimal,  _
                    ByVal S2073_3 As Decimal,  _
                    ByVal S2073_4 As Decimal,  _
                    ByVal S2073_5 As Decimal,  _
                    ByVal S2073_6 As Decimal,  _
                    ByVal S2080_1 As Decimal,  _
                    ByVal S2080_2 As Decimal,  _
                    ByVal S2080_3 As Decimal,  _
                    ByVal S2080_4 As Decimal,  _
                    ByVal S2080_5 As Decimal,  _
                    ByVal S2080_6 As Decimal,  _
                    ByVal S2090_1 As Decimal,  _
                    ByVal S2090_2 As Decimal,  _
                    ByVal S2090_3 As Decimal,  _
                    ByVal S2090_4 As Decimal,  _
                    ByVal S2090_5 As Decimal,  _
                    ByVal S2090_6 As Decimal,  _
                    ByVal S2100_1 As Decimal,  _
                    ByVal S2100_2 As Decimal,  _
                    ByVal S2100_3 As Decimal,  _
                    ByVal S2100_4 As Decimal,  _
                    ByVal S2100_5 As Decimal,  _
                    ByVal S2100_6 As Decimal,  _
                    ByVal S2110_1 As Decimal,  _
                    ByVal S2110_2 As Decimal,  _
                    ByVal S2110_3 As Decimal,  _
                    ByVal S2110_4 As Decimal,  _
                    ByVal S2110_5 As Decimal,  _
                    ByVal S2110_6 As Decimal,  _
                    ByVal S2111_1 As Decimal,  _
                    ByVal S2111_2 As Decimal,  _
                    ByVal S2111_3 As Decimal,  _
                    ByVal S2111_4 As Decimal,  _
                    ByVal S2111_5 As Decimal,  _
                    ByVal S2111_6 As Decimal,  _
                    ByVal S2112_1 As Decimal,  _
                    ByVal S2112_2 As Decimal,  _
                    ByVal S2112_3 As Decimal,  _
                    ByVal S2112_4 As Decimal,  _
                    ByVal S2112_5 As Decimal,  _
                    ByVal S2112_6 As Decimal,  _
                    ByVal UID As Integer,  _
                    ByVal UID_LOGIN As String,  _
                    ByVal UID_NAME As String) As F665_3_R2_PRINT_SELECTRow
            Dim rowF665_3_R2_PRINT_SELECTRow As F665_3_R2_PRINT_SELECTRow = CType(Me.NewRow,F665_3_R2_PRINT_SELECTRow)
            Dim columnValuesArray() As Object = New Object() {BANK_ID, YEAR, MONTH, NPP, VALK_1, VALK_2, VALK_3, VALK_4, VALK_5, VALK_6, NAMEV_1, NAMEV_2, NAMEV_3, NAMEV_4, NAMEV_5, NAMEV_6, S2010_1, S2010_2, S2010_3, S2010_4, S2010_5, S2010_6, S2020_1, S2020_2, S2020_3, S2020_4, S2020_5, S2020_6, S2021_1, S2021_2, S2021_3, S2021_4, S2021_5, S2021_6, S2030_1, S2030_2, S2030_3, S2030_4, S2030_5, S2030_6, S2040_1, S2040_2, S2040_3, S2040_4, S2040_5, S2040_6, S2050_1, S2050_2, S2050_3, S2050_4, S2050_5, S2050_6, S2060_1, S2060_2, S2060_3, S2060_4, S2060_5, S2060_6, S2070_1, S2070_2, S2070_3, S2070_4, S2070_5, S2070_6, S2071_1, S2071_2, S2071_3, S2071_4, S2071_5, S2071_6, S2072_1, S2072_2, S2072_3, S2072_4, S2072_5, S2072_6, S2073_1, S2073_2, S2073_3, S2073_4, S2073_5, S2073_6, S2080_1, S2080_2, S2080_3, S2080_4, S2080_5, S2080_6, S2090_1, S2090_2, S2090_3, S2090_4, S2090_5, S2090_6, S2100_1, S2100_2, S2100_3, S2100_4, S2100_5, S2100_6, S2110_1, S2110_2, S2110_3, S2110_4, S2110_5, S2110_6, S2111_1, S2111_2, S2111_3, S2111_4, S2111_5, S2111_6, S2112_1, S2112_2, S2112_3, S2112_4, S2112_5, S2112_6, UID, UID_LOGIN, UID_NAME}
            rowF665_3_R2_PRINT_SELECTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowF665_3_R2_PRINT_SELECTRow)
            Return rowF665_3_R2_PRINT_SELECTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As F665_3_R2_PRINT_SELECTDataTable = CType(MyBase.Clone,F665_3_R2_PRINT_SELECTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New F665_3_R2_PRINT_SELECTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnYEAR = MyBase.Columns("YEAR")
            Me.columnMONTH = MyBase.Columns("MONTH")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnVALK_1 = MyBase.Columns("VALK_1")
            Me.columnVALK_2 = MyBase.Columns("VALK_2")
            Me.columnVALK_3 = MyBase.Columns("VALK_3")
            Me.columnVALK_4 = MyBase.Columns("VALK_4")
            Me.columnVALK_5 = MyBase.Columns("VALK_5")
            Me.columnVALK_6 = MyBase.Columns("VALK_6")
            Me.columnNAMEV_1 = MyBase.Columns("NAMEV_1")
            Me.columnNAMEV_2 = MyBase.Columns("NAMEV_2")
            Me.columnNAMEV_3 = MyBase.Columns("NAMEV_3")
            Me.columnNAMEV_4 = MyBase.Columns("NAMEV_4")
            Me.columnNAMEV_5 = MyBase.Columns("NAMEV_5")
            Me.columnNAMEV_6 = MyBase.Columns("NAMEV_6")
            Me.columnS2010_1 = MyBase.Columns("S2010_1")
            Me.columnS2010_2 = MyBase.Columns("S2010_2")
            Me.columnS2010_3 = MyBase.Columns("S2010_3")
            Me.columnS2010_4 = MyBase.Columns("S2010_4")
            Me.columnS2010_5 = MyBase.Columns("S2010_5")
            Me.columnS2010_6 = MyBase.Columns("S2010_6")
            Me.columnS2020_1 = MyBase.Columns("S2020_1")
            Me.columnS2020_2 = MyBase.Columns("S2020_2")
            Me.columnS2020_3 = MyBase.Columns("S2020_3")
            Me.columnS2020_4 = MyBase.Columns("S2020_4")
            Me.columnS2020_5 = MyBase.Columns("S2020_5")
            Me.columnS2020_6 = MyBase.Columns("S2020_6")
            Me.columnS2021_1 = MyBase.Columns("S2021_1")
            Me.columnS2021_2 = MyBase.Columns("S2021_2")
            Me.columnS2021_3 = MyBase.Columns("S2021_3")
            Me.columnS2021_4 = MyBase.Columns("S2021_4")
            Me.columnS2021_5 = MyBase.Columns("S2021_5")
            Me.columnS2021_6 = MyBase.Columns("S2021_6")
            Me.columnS2030_1 = MyBase.Columns("S2030_1")
            Me.columnS2030_2 = MyBase.Columns("S2030_2")
            Me.columnS2030_3 = MyBase.Columns("S2030_3")
            Me.columnS2030_4 = MyBase.Columns("S2030_4")
            Me.columnS2030_5 = MyBase.Columns("S2030_5")
            Me.columnS2030_6 = MyBase.Columns("S2030_6")
            Me.columnS2040_1 = MyBase.Columns("S2040_1")
            Me.columnS2040_2 = MyBase.Columns("S2040_2")
            Me.columnS2040_3 = MyBase.Columns("S2040_3")
            Me.columnS2040_4 = MyBase.Columns("S2040_4")
            Me.columnS2040_5 = MyBase.Columns("S2040_5")
            Me.columnS2040_6 = MyBase.Columns("S2040_6")
            Me.columnS2050_1 = MyBase.Columns("S2050_1")
            Me.columnS2050_2 = MyBase.Columns("S2050_2")
            Me.columnS2050_3 = MyBase.Columns("S2050_3")
            Me.columnS2050_4 = MyBase.Columns("S2050_4")
            Me.columnS2050_5 = MyBase.Columns("S2050_5")
            Me.columnS2050_6 = MyBase.Columns("S2050_6")
            Me.columnS2060_1 = MyBase.Columns("S2060_1")
            Me.columnS2060_2 = MyBase.Columns("S2060_2")
            Me.columnS2060_3 = MyBase.Columns("S2060_3")
            Me.columnS2060_4 = MyBase.Columns("S2060_4")
            Me.columnS2060_5 = MyBase.Columns("S2060_5")
            Me.columnS2060_6 = MyBase.Columns("S2060_6")
            Me.columnS2070_1 = MyBase.Columns("S2070_1")
            Me.columnS2070_2 = MyBase.Columns("S2070_2")
            Me.columnS2070_3 = MyBase.Columns("S2070_3")
            Me.columnS2070_4 = MyBase.Columns("S2070_4")
            Me.columnS2070_5 = MyBase.Columns("S2070_5")
            Me.columnS2070_6 = MyBase.Columns("S2070_6")
            Me.columnS2071_1 = MyBase.Columns("S2071_1")
            Me.columnS2071_2 = MyBase.Columns("S2071_2")
            Me.columnS2071_3 = MyBase.Columns("S2071_3")
            Me.columnS2071_4 = MyBase.Columns("S2071_4")
            Me.columnS2071_5 = MyBase.Columns("S2071_5")
            Me.columnS2071_6 = MyBase.Columns("S2071_6")
            Me.columnS2072_1 = MyBase.Columns("S2072_1")
            Me.columnS2072_2 = MyBase.Columns("S2072_2")
            Me.columnS2072_3 = MyBase.Columns("S2072_3")
            Me.columnS2072_4 = MyBase.Columns("S2072_4")
            Me.columnS2072_5 = MyBase.Columns("S2072_5")
            Me.columnS2072_6 = MyBase.Columns("S2072_6")
            Me.columnS2073_1 = MyBase.Columns("S2073_1")
            Me.columnS2073_2 = MyBase.Columns("S2073_2")
            Me.columnS2073_3 = MyBase.Columns("S2073_3")
            Me.columnS2073_4 = MyBase.Columns("S2073_4")
            Me.columnS2073_5 = MyBase.Columns("S2073_5")
            Me.columnS2073_6 = MyBase.Columns("S2073_6")
            Me.columnS2080_1 = MyBase.Columns("S2080_1")
            Me.columnS2080_2 = MyBase.Columns("S2080_2")
            Me.columnS2080_3 = MyBase.Columns("S2080_3")
            Me.columnS2080_4 = MyBase.Columns("S2080_4")
            Me.columnS2080_5 = MyBase.Columns("S2080_5")
            Me.columnS2080_6 = MyBase.Columns("S2080_6")
            Me.columnS2090_1 = MyBase.Columns("S2090_1")
            Me.columnS2090_2 = MyBase.Columns("S2090_2")
            Me.columnS2090_3 = MyBase.Columns("S2090_3")
            Me.columnS2090_4 = MyBase.Columns("S2090_4")
            Me.columnS2090_5 = MyBase.Columns("S2090_5")
            Me.columnS2090_6 = MyBase.Columns("S2090_6")
            Me.columnS2100_1 = MyBase.Columns("S2100_1")
            Me.columnS2100_2 = MyBase.Columns("S2100_2")
            Me.columnS2100_3 = MyBase.Columns("S2100_3")
            Me.columnS2100_4 = MyBase.Columns("S2100_4")
            Me.columnS2100_5 = MyBase.Columns("S2100_5")
            Me.columnS2100_6 = MyBase.Columns("S2100_6")
            Me.columnS2110_1 = MyBase.Columns("S2110_1")
            Me.columnS2110_2 = MyBase.Columns("S2110_2")
            Me.columnS2110_3 = MyBase.Columns("S2110_3")
            Me.columnS2110_4 = MyBase.Columns("S2110_4")
            Me.columnS2110_5 = MyBase.Columns("S2110_5")
            Me.columnS2110_6 = MyBase.Columns("S2110_6")
            Me.columnS2111_1 = MyBase.Columns("S2111_1")
            Me.columnS2111_2 = MyBase.Columns("S2111_2")
            Me.columnS2111_3 = MyBase.Columns("S2111_3")
            Me.columnS2111_4 = MyBase.Columns("S2111_4")
            Me.columnS2111_5 = MyBase.Columns("S2111_5")
            Me.columnS2111_6 = MyBase.Columns("S2111_6")
            Me.columnS2112_1 = MyBase.Columns("S2112_1")
            Me.columnS2112_2 = MyBase.Columns("S2112_2")
            Me.columnS2112_3 = MyBase.Columns("S2112_3")
            Me.columnS2112_4 = MyBase.Columns("S2112_4")
            Me.columnS2112_5 = MyBase.Columns("S2112_5")
            Me.columnS2112_6 = MyBase.Columns("S2112_6")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnUID_LOGIN = MyBase.Columns("UID_LOGIN")
            Me.columnUID_NAME = MyBase.Columns("UID_NAME")
        End Sub
        
    End Class
    
End Class
