' Stands in for the platform library BCCAS: its conversions of user-typed text to values and SQL parameter values.
' Files that import BCCAS see this namespace as "Convert", so it also passes on the System.Convert members such files
' call (Convert.ToDecimal, Convert.IsDBNull, ...).
Imports System.Globalization

Namespace BCCAS.Convert

    Public Module [Date]
        ''' <summary>The date written in text in the given format (e.g. "dd.MM.yyyy").</summary>
        Public Function FromString(text As String, format As String) As System.DateTime
            Return System.DateTime.ParseExact(text.Trim(), format, CultureInfo.InvariantCulture)
        End Function
    End Module

    Public Module Invariant
        Public Function StringToInt(text As String, defaultValue As Integer) As Integer
            Dim result As Integer
            If Integer.TryParse(text, NumberStyles.Integer, CultureInfo.InvariantCulture, result) Then Return result
            Return defaultValue
        End Function

        Public Function IntToString(value As Integer) As String
            Return value.ToString(CultureInfo.InvariantCulture)
        End Function
    End Module

    ''' <summary>The System.Convert members called as Convert.X in files that import BCCAS.</summary>
    Public Module SystemConvert
        Public ReadOnly DBNull As Object = System.DBNull.Value

        Public Function IsDBNull(value As Object) As Boolean
            Return System.Convert.IsDBNull(value)
        End Function

        Public Function ToBoolean(value As Object) As Boolean
            Return System.Convert.ToBoolean(value)
        End Function

        Public Function ToByte(value As Object) As Byte
            Return System.Convert.ToByte(value)
        End Function

        Public Function ToInt16(value As Object) As Short
            Return System.Convert.ToInt16(value)
        End Function

        Public Function ToInt32(value As Object) As Integer
            Return System.Convert.ToInt32(value)
        End Function

        Public Function ToInt64(value As Object) As Long
            Return System.Convert.ToInt64(value)
        End Function

        Public Function ToDecimal(value As Object) As Decimal
            Return System.Convert.ToDecimal(value)
        End Function

        Public Function ToDouble(value As Object) As Double
            Return System.Convert.ToDouble(value)
        End Function

        Public Function ToDateTime(value As Object) As System.DateTime
            Return System.Convert.ToDateTime(value)
        End Function

        Public Function ToString(value As Object) As String
            Return System.Convert.ToString(value)
        End Function
    End Module

End Namespace

Namespace BCCAS.Convert.SQL

    ''' <summary>Values for SQL parameters (a namespace, so that "Sql" stays Security.Sql in files that import both).</summary>
    Public Module SqlValues
        ''' <summary>The date for a SQL parameter: DBNull when the text is empty.</summary>
        Public Function DateTimeFromString(text As String, format As String) As Object
            If String.IsNullOrWhiteSpace(text) Then Return System.DBNull.Value
            Return System.DateTime.ParseExact(text.Trim(), format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The text for a SQL parameter: DBNull when it is empty.</summary>
        Public Function StringFromString(text As String) As Object
            If String.IsNullOrWhiteSpace(text) Then Return System.DBNull.Value
            Return text
        End Function
    End Module

End Namespace
