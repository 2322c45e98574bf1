Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F665_3_R2_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F665_3_R2_PRINT_SELECTRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnYEAR = New Global.System.Data.DataColumn("YEAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYEAR)
            Me.columnMONTH = New Global.System.Data.DataColumn("MONTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTH)
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnVALK_1 = New Global.System.Data.DataColumn("VALK_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK_1)
            Me.columnVALK_2 = New Global.System.Data.DataColumn("VALK_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK_2)
            Me.columnVALK_3 = New Global.System.Data.DataColumn("VALK_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK_3)
            Me.columnVALK_4 = New Global.System.Data.DataColumn("VALK_4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK_4)
            Me.columnVALK_5 = New Global.System.Data.DataColumn("VALK_5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK_5)
            Me.columnVALK_6 = New Global.System.Data.DataColumn("VALK_6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK_6)
            Me.columnNAMEV_1 = New Global.System.Data.DataColumn("NAMEV_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_1)
            Me.columnNAMEV_2 = New Global.System.Data.DataColumn("NAMEV_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_2)
            Me.columnNAMEV_3 = New Global.System.Data.DataColumn("NAMEV_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_3)
            Me.columnNAMEV_4 = New Global.System.Data.DataColumn("NAMEV_4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_4)
            Me.columnNAMEV_5 = New Global.System.Data.DataColumn("NAMEV_5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_5)
            Me.columnNAMEV_6 = New Global.System.Data.DataColumn("NAMEV_6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEV_6)
            Me.columnS2010_1 = New Global.System.Data.DataColumn("S2010_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2010_1)
            Me.columnS2010_2 = New Global.System.Data.DataColumn("S2010_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2010_2)
            Me.columnS2010_3 = New Global.System.Data.DataColumn("S2010_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2010_3)
            Me.columnS2010_4 = New Global.System.Data.DataColumn("S2010_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2010_4)
            Me.columnS2010_5 = New Global.System.Data.DataColumn("S2010_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2010_5)
            Me.columnS2010_6 = New Global.System.Data.DataColumn("S2010_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2010_6)
            Me.columnS2020_1 = New Global.System.Data.DataColumn("S2020_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2020_1)
            Me.columnS2020_2 = New Global.System.Data.DataColumn("S2020_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2020_2)
            Me.columnS2020_3 = New Global.System.Data.DataColumn("S2020_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2020_3)
            Me.columnS2020_4 = New Global.System.Data.DataColumn("S2020_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2020_4)
            Me.columnS2020_5 = New Global.System.Data.DataColumn("S2020_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2020_5)
            Me.columnS2020_6 = New Global.System.Data.DataColumn("S2020_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2020_6)
            Me.columnS2021_1 = New Global.System.Data.DataColumn("S2021_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2021_1)
            Me.columnS2021_2 = New Global.System.Data.DataColumn("S2021_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2021_2)
            Me.columnS2021_3 = New Global.System.Data.DataColumn("S2021_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2021_3)
            Me.columnS2021_4 = New Global.System.Data.DataColumn("S2021_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2021_4)
            Me.columnS2021_5 = New Global.System.Data.DataColumn("S2021_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2021_5)
            Me.columnS2021_6 = New Global.System.Data.DataColumn("S2021_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2021_6)
            Me.columnS2030_1 = New Global.System.Data.DataColumn("S2030_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2030_1)
            Me.columnS2030_2 = New Global.System.Data.DataColumn("S2030_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2030_2)
            Me.columnS2030_3 = New Global.System.Data.DataColumn("S2030_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2030_3)
            Me.columnS2030_4 = New Global.System.Data.DataColumn("S2030_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2030_4)
            Me.columnS2030_5 = New Global.System.Data.DataColumn("S2030_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2030_5)
            Me.columnS2030_6 = New Global.System.Data.DataColumn("S2030_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2030_6)
            Me.columnS2040_1 = New Global.System.Data.DataColumn("S2040_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2040_1)
            Me.columnS2040_2 = New Global.System.Data.DataColumn("S2040_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2040_2)
            Me.columnS2040_3 = New Global.System.Data.DataColumn("S2040_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2040_3)
            Me.columnS2040_4 = New Global.System.Data.DataColumn("S2040_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2040_4)
            Me.columnS2040_5 = New Global.System.Data.DataColumn("S2040_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2040_5)
            Me.columnS2040_6 = New Global.System.Data.DataColumn("S2040_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2040_6)
            Me.columnS2050_1 = New Global.System.Data.DataColumn("S2050_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2050_1)
            Me.columnS2050_2 = New Global.System.Data.DataColumn("S2050_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2050_2)
            Me.columnS2050_3 = New Global.System.Data.DataColumn("S2050_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2050_3)
            Me.columnS2050_4 = New Global.System.Data.DataColumn("S2050_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2050_4)
            Me.columnS2050_5 = New Global.System.Data.DataColumn("S2050_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2050_5)
            Me.columnS2050_6 = New Global.System.Data.DataColumn("S2050_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2050_6)
            Me.columnS2060_1 = New Global.System.Data.DataColumn("S2060_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2060_1)
            Me.columnS2060_2 = New Global.System.Data.DataColumn("S2060_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2060_2)
            Me.columnS2060_3 = New Global.System.Data.DataColumn("S2060_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2060_3)
            Me.columnS2060_4 = New Global.System.Data.DataColumn("S2060_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2060_4)
            Me.columnS2060_5 = New Global.System.Data.DataColumn("S2060_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2060_5)
            Me.columnS2060_6 = New Global.System.Data.DataColumn("S2060_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2060_6)
            Me.columnS2070_1 = New Global.System.Data.DataColumn("S2070_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2070_1)
            Me.columnS2070_2 = New Global.System.Data.DataColumn("S2070_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2070_2)
            Me.columnS2070_3 = New Global.System.Data.DataColumn("S2070_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2070_3)
            Me.columnS2070_4 = New Global.System.Data.DataColumn("S2070_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2070_4)
            Me.columnS2070_5 = New Global.System.Data.DataColumn("S2070_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2070_5)
            Me.columnS2070_6 = New Global.System.Data.DataColumn("S2070_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2070_6)
            Me.columnS2071_1 = New Global.System.Data.DataColumn("S2071_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2071_1)
            Me.columnS2071_2 = New Global.System.Data.DataColumn("S2071_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2071_2)
            Me.columnS2071_3 = New Global.System.Data.DataColumn("S2071_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2071_3)
            Me.columnS2071_4 = New Global.System.Data.DataColumn("S2071_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2071_4)
            Me.columnS2071_5 = New Global.System.Data.DataColumn("S2071_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2071_5)
            Me.columnS2071_6 = New Global.System.Data.DataColumn("S2071_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2071_6)
            Me.columnS2072_1 = New Global.System.Data.DataColumn("S2072_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2072_1)
            Me.columnS2072_2 = New Global.System.Data.DataColumn("S2072_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2072_2)
            Me.columnS2072_3 = New Global.System.Data.DataColumn("S2072_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2072_3)
            Me.columnS2072_4 = New Global.System.Data.DataColumn("S2072_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2072_4)
            Me.columnS2072_5 = New Global.System.Data.DataColumn("S2072_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2072_5)
            Me.columnS2072_6 = New Global.System.Data.DataColumn("S2072_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2072_6)
            Me.columnS2073_1 = New Global.System.Data.DataColumn("S2073_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2073_1)
            Me.columnS2073_2 = New Global.System.Data.DataColumn("S2073_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2073_2)
            Me.columnS2073_3 = New Global.System.Data.DataColumn("S2073_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2073_3)
            Me.columnS2073_4 = New Global.System.Data.DataColumn("S2073_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2073_4)
            Me.columnS2073_5 = New Global.System.Data.DataColumn("S2073_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2073_5)
            Me.columnS2073_6 = New Global.System.Data.DataColumn("S2073_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2073_6)
            Me.columnS2080_1 = New Global.System.Data.DataColumn("S2080_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2080_1)
            Me.columnS2080_2 = New Global.System.Data.DataColumn("S2080_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2080_2)
            Me.columnS2080_3 = New Global.System.Data.DataColumn("S2080_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2080_3)
            Me.columnS2080_4 = New Global.System.Data.DataColumn("S2080_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2080_4)
            Me.columnS2080_5 = New Global.System.Data.DataColumn("S2080_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2080_5)
            Me.columnS2080_6 = New Global.System.Data.DataColumn("S2080_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2080_6)
            Me.columnS2090_1 = New Global.System.Data.DataColumn("S2090_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2090_1)
            Me.columnS2090_2 = New Global.System.Data.DataColumn("S2090_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2090_2)
            Me.columnS2090_3 = New Global.System.Data.DataColumn("S2090_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2090_3)
            Me.columnS2090_4 = New Global.System.Data.DataColumn("S2090_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2090_4)
            Me.columnS2090_5 = New Global.System.Data.DataColumn("S2090_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2090_5)
            Me.columnS2090_6 = New Global.System.Data.DataColumn("S2090_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2090_6)
            Me.columnS2100_1 = New Global.System.Data.DataColumn("S2100_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2100_1)
            Me.columnS2100_2 = New Global.System.Data.DataColumn("S2100_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2100_2)
            Me.columnS2100_3 = New Global.System.Data.DataColumn("S2100_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2100_3)
            Me.columnS2100_4 = New Global.System.Data.DataColumn("S2100_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2100_4)
            Me.columnS2100_5 = New Global.System.Data.DataColumn("S2100_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2100_5)
            Me.columnS2100_6 = New Global.System.Data.DataColumn("S2100_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2100_6)
            Me.columnS2110_1 = New Global.System.Data.DataColumn("S2110_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2110_1)
            Me.columnS2110_2 = New Global.System.Data.DataColumn("S2110_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2110_2)
            Me.columnS2110_3 = New Global.System.Data.DataColumn("S2110_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2110_3)
            Me.columnS2110_4 = New Global.System.Data.DataColumn("S2110_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2110_4)
            Me.columnS2110_5 = New Global.System.Data.DataColumn("S2110_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2110_5)
            Me.columnS2110_6 = New Global.System.Data.DataColumn("S2110_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2110_6)
            Me.columnS2111_1 = New Global.System.Data.DataColumn("S2111_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2111_1)
            Me.columnS2111_2 = New Global.System.Data.DataColumn("S2111_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2111_2)
            Me.columnS2111_3 = New Global.System.Data.DataColumn("S2111_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2111_3)
            Me.columnS2111_4 = New Global.System.Data.DataColumn("S2111_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2111_4)
            Me.columnS2111_5 = New Global.System.Data.DataColumn("S2111_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2111_5)
            Me.columnS2111_6 = New Global.System.Data.DataColumn("S2111_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2111_6)
            Me.columnS2112_1 = New Global.System.Data.DataColumn("S2112_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2112_1)
            Me.columnS2112_2 = New Global.System.Data.DataColumn("S2112_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2112_2)
            Me.columnS2112_3 = New Global.System.Data.DataColumn("S2112_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2112_3)
            Me.columnS2112_4 = New Global.System.Data.DataColumn("S2112_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2112_4)
            Me.columnS2112_5 = New Global.System.Data.DataColumn("S2112_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2112_5)
            Me.columnS2112_6 = New Global.System.Data.DataColumn("S2112_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2112_6)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnUID_LOGIN = New Global.System.Data.DataColumn("UID_LOGIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID_LOGIN)
            Me.columnUID_NAME = New Global.System.Data.DataColumn("UID_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID_NAME)
            Me.columnBANK_ID.AllowDBNull = false
            Me.columnYEAR.AllowDBNull = false
            Me.columnYEAR.MaxLength = 4
            Me.columnMONTH.AllowDBNull = false
            Me.columnMONTH.MaxLength = 2
            Me.columnNPP.AllowDBNull = false
            Me.columnVALK_1.MaxLength = 3
            Me.columnVALK_2.MaxLength = 3
            Me.columnVALK_3.MaxLength = 3
            Me.columnVALK_4.MaxLength = 3
            Me.columnVALK_5.MaxLength = 3
            Me.columnVALK_6.MaxLength = 3
            Me.columnNAMEV_1.MaxLength = 100
            Me.columnNAMEV_2.MaxLength = 100
            Me.columnNAMEV_3.MaxLength = 100
            Me.columnNAMEV_4.MaxLength = 100
            Me.columnNAMEV_5.MaxLength = 100
            Me.columnNAMEV_6.MaxLength = 100
            Me.columnUID_LOGIN.AllowDBNull = false
            Me.columnUID_LOGIN.MaxLength = 128
            Me.columnUID_NAME.MaxLength = 128
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewF665_3_R2_PRINT_SELECTRow() As F665_3_R2_PRINT_SELECTRow
            Return CType(Me.NewRow,F665_3_R2_PRINT_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New F665_3_R2_PRINT_SELECTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(F665_3_R2_PRINT_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.F665_3_R2_PRINT_SELECTRowChangedEvent) Is Nothing) Then
                RaiseEvent F665_3_R2_PRINT_SELECTRowChanged(Me, New F665_3_R2_PRINT_SELECTRowChangeEvent(CType(e.Row,F665_3_R2_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.F665_3_R2_PRINT_SELECTRowChangingEvent) Is Nothing) Then
                RaiseEvent F665_3_R2_PRINT_SELECTRowChanging(Me, New F665_3_R2_PRINT_SELECTRowChangeEvent(CType(e.Row,F665_3_R2_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.F665_3_R2_PRINT_SELECTRowDeletedEvent) Is Nothing) Then
                RaiseEvent F665_3_R2_PRINT_SELECTRowDeleted(Me, New F665_3_R2_PRINT_SELECTRowChangeEvent(CType(e.Row,F665_3_R2_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.F665_3_R2_PRINT_SELECTRowDeletingEvent) Is Nothing) Then
                RaiseEvent F665_3_R2_PRINT_SELECTRowDeleting(Me, New F665_3_R2_PRINT_SELECTRowChangeEvent(CType(e.Row,F665_3_R2_PRINT_SELECTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveF665_3_R2_PRINT_SELECTRow(ByVal row As F665_3_R2_PRINT_SELECTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MOTCH_181I_DS = New MOTCH_181I_DS()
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
            attribute2.FixedValue = "F665_3_R2_PRINT_SELECTDataTable"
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
