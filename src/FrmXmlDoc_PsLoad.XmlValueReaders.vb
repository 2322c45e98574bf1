' Reads a trimmed string either from a named attribute of an XML element or from the one
' descendant element with a given tag, and returns DBNull for empty text when nullable is set. If
' the value is missing or can't be read, it either raises an exception naming the attribute or
' tag, or, when not required, returns an empty string or DBNull.
Imports BCCAS
Imports BCCAS.Constant
Imports BCCAS.Common
Imports System.Data.SqlClient


Partial Public Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

#Region "Свойства"
#End Region

#Region "Загрузка Xml"

#Region "rou_GetXmlAttributeValue"

    ''' <summary>
    ''' Возвращает значение указанного атрибута
    ''' </summary>
    Private Function GetXmlAttributeValue(ByRef XDoc As XElement, _
                                          ByVal attributeName As String, _
                                          ByVal tableName As String, _
                                          Optional ByVal IsNullable As Boolean = True, _
                                          Optional ByVal MustExists As Boolean = True) As Object
        Try
            ' A missing attribute makes the Value access throw, so absent attributes end up in the
            ' Catch block.
            Dim Value As String = XDoc.Attribute(attributeName).Value.Trim()
            If (IsNullable And String.IsNullOrEmpty(Value)) Then Return DBNull.Value Else Return Value
        Catch ex As Exception
            If MustExists Then
                Dim recId = "<Rec>"
                Try
                    ' Tries to add the element's RecID to the error message; if RecID is also
                    ' absent, the plain "<Rec>" text stays.
                    recId = String.Format("<Rec RecID=""{0}"" ... >", XDoc.Attribute("RecID").Value.Trim())
                Catch ex2 As Exception
                End Try
                Throw New Exception(String.Format("Не удалось прочитать значение атрибута «{0}» элемента <{1}>.{2}", attributeName, tableName, recId))
            Else
                If Not IsNullable Then Return "" Else Return DBNull.Value
            End If
        End Try
    End Function

#End Region

#Region "rou_GetXmlTagValue"

    Public Shared Function GetXmlTagValue(ByRef XDoc As XElement, _
                                          ByVal tagName As String, _
                                          Optional ByVal isNullable As Boolean = True, _
                                          Optional ByVal mustExists As Boolean = True) As Object
        Try
            ' Single throws when the tag appears zero times or more than once, so duplicates fail
            ' the same way as absence. Line breaks become spaces, so "a" CR LF "b" gives "a b".
            Dim value As String = XDoc.Descendants(tagName).Single().Value.ToString().Trim().Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ").Trim()
            If (isNullable And String.IsNullOrEmpty(value)) Then Return DBNull.Value Else Return value
        Catch ex As Exception
            If mustExists Then
                Throw New Exception("Не удалось прочитать значение элемента <" + tagName + ">.")
            Else
                ' A non-nullable value comes back as an empty string, so callers get a string
                ' rather than DBNull.
                If Not isNullable Then Return "" Else Return DBNull.Value
            End If
        End Try
    End Function

#End Region

#End Region


End Class
