' Stands in for the platform library BCCAS: its conversions of user-typed text to values and SQL parameter values.
Imports System.Globalization

Namespace BCCAS.Convert

    Public Module [Date]
        ''' <summary>The date written in text in the given format (e.g. "dd.MM.yyyy").</summary>
        Public Function FromString(text As String, format As String) As System.DateTime
            Return System.DateTime.ParseExact(text.Trim(), format, CultureInfo.InvariantCulture)
        End Function
    End Module

    Public Module SQL
        ''' <summary>The date for a SQL parameter: DBNull when the text is empty.</summary>
        Public Function DateTimeFromString(text As String, format As String) As Object
            If String.IsNullOrWhiteSpace(text) Then Return DBNull.Value
            Return System.DateTime.ParseExact(text.Trim(), format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The text for a SQL parameter: DBNull when it is empty.</summary>
        Public Function StringFromString(text As String) As Object
            If String.IsNullOrWhiteSpace(text) Then Return DBNull.Value
            Return text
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

End Namespace
