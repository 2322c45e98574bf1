' Builds a per-currency text summary of document sums for DocumentsSum, and declares two
' code-and-name structures and an Action enumeration. GetInfo reads counts from dicVAL_COUNT and
' sums from dicVAL_SUM, both keyed by currency, and replaces dicVAL_COUNT with a copy sorted by
' descending count before listing it.
Imports System.Xml.Schema
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Linq
Imports System.Drawing.Printing



Partial Module VK


    ''' <summary>
    ''' Подсчет суммы по "Сведения о валютных операциях" (форма 0409303) и "Сведения о контрактах/кредитных договорах" (форма 0409304).
    ''' </summary>
    ''' <remarks></remarks>
    Partial Class DocumentsSum

        ''' <summary>
        ''' Вернуть строку со сведениями о суммах документов
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetInfo(Optional sDocName As String = "") As String

            ' With no counts, it returns a fixed message before dicVAL_SUM is read.
            If dicVAL_COUNT.Count = 0 Then
                Return "Данные о сумме документов отсутствуют."
            End If

            GetInfo = "Сумма" & If(sDocName.Length > 0, " " & sDocName, "") & " по валютам:" & vbNewLine

            'сортировать по количеству
            dicVAL_COUNT = dicVAL_COUNT.OrderByDescending(Function(item) item.Value).ToDictionary(Function(pair) pair.Key, Function(pair) pair.Value)

            For Each item In dicVAL_COUNT
                ' For example, a sum of 1234.5 formats as "1,234.50" under en-US. The " из N" part
                ' is added only when DocCount is positive.
                GetInfo &= vbNewLine & item.Key & ": " &
                    Format(dicVAL_SUM(item.Key), "#,##0.00") & " (кол-во документов: " & item.Value &
                    If(Me.DocCount > 0, " из " & Me.DocCount.ToString(), "") & ")"
            Next item
        End Function
    End Class

End Module

Friend Structure ARJError
    Public KOD As String
    Public NAME As String
End Structure

''' <summary>
''' Insert, Add, Create, AddRecord, ACTION_ADD and None all equal 0, and Edit and Update both equal
''' 1, so comparisons cannot tell these members apart.
''' </summary>
Public Enum Action As Integer
    Insert = 0
    Edit = 1
    Delete = 2
    Add = 0
    Create = 0
    AddRecord = 0
    ACTION_ADD = 0
    None = 0
    Update = 1
    UK_Novation = 3
    View = 4
End Enum

Friend Structure SF_ARJError
    Public KOD As String
    Public NAME As String
End Structure
