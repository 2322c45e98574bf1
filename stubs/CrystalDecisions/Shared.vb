' Stands in for Crystal Reports (CrystalDecisions.Shared): the enums and value classes the program
' hands to its reports. Written from the program's calls only.
Namespace CrystalDecisions.Shared

    ''' <summary>Export formats; the numbers are the ones the program also passes as plain Integers.</summary>
    Public Enum ExportFormatType
        WordForWindows = 3
        Excel = 4
        PortableDocFormat = 5
        ExcelWorkbook = 16
    End Enum

    ''' <summary>Duplex setting of PrintOptions; the program also assigns 0 and 1.</summary>
    Public Enum PrinterDuplex
        [Default] = 0
        Simplex = 1
        Vertical = 2
    End Enum

    ''' <summary>Only named as the owner of the toolbox bitmap of the Cached report components.</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>The request handed to ICachedReport.GetCustomizedCacheKey.</summary>
    Public Class RequestContext
    End Class

    ''' <summary>What a report's Parameter_X property returns.</summary>
    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface

    Public MustInherit Class ParameterValue
        Public MustOverride Function Copy() As ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue

        Public Property Value As Object

        Public Overrides Function Copy() As ParameterValue
            Return New ParameterDiscreteValue With {.Value = Value}
        End Function
    End Class

    Public Class ParameterValues
        Inherits System.Collections.ObjectModel.Collection(Of ParameterValue)
    End Class

End Namespace
