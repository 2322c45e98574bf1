' Stands in for the Excel interop assembly Microsoft.Office.Interop.Excel: only the enumerations and
' constants that src names (FrmSF_LOAD_REPORT.ExcelExport.vb, FrmPS_SALDO.ExcelExport.vb), with Excel's values.
Namespace Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignLeft = -4131
        xlHAlignRight = -4152
    End Enum

    Public Enum XlVAlign
        xlVAlignTop = -4160
    End Enum

    Public Enum Constants
        xlAutomatic = -4105
        xlCenter = -4108
        xlLeft = -4131
        xlRight = -4152
        xlTop = -4160
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
    End Enum

    Public Enum XlBordersIndex
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

End Namespace
