' Builds a bitmap of centred text lines inside a one-pixel frame, all in one colour. AddText
' measures each line at once, and CreateImage sums those sizes with the separation to size the
' bitmap, then draws the frame and the lines top to bottom.
Imports System.Collections.Generic
Imports System.Drawing

Public Class Stamp

    Private iSeparation As Integer
    Private cRectangleColor As Color
    Private listText As New List(Of StampElement)
    Private bImage As Bitmap

    Public Sub New(ByVal _iSeparation As Integer, ByVal _sRectangleColor As String)
        iSeparation = _iSeparation
        ' The colour text goes through CInt and is read as a packed ARGB integer; non-numeric text
        ' throws.
        cRectangleColor = Color.FromArgb(CInt(_sRectangleColor))
    End Sub

    Public Sub AddText(ByVal text As String, ByVal font As Font)
        listText.Add(New StampElement(text, font, cRectangleColor))
    End Sub

    Public Function CreateImage() As Bitmap

        Dim iWidth As Integer = 0
        Dim iHeight As Integer = 0
        For Each element As StampElement In listText
            If iHeight = 0 Then
                iHeight = iSeparation + element.iHeight
            Else
                iHeight += iSeparation + element.iHeight
            End If
            If element.iWidth > iWidth Then iWidth = element.iWidth
        Next
        iWidth += 1
        iHeight += iSeparation
        ' The extra pixels hold the frame drawn from (1,1), whose far edges fall on iWidth+1 and
        ' iHeight+1.
        Dim bImage = New Bitmap(iWidth + 3, iHeight + 3)
        Dim gr As Graphics = Graphics.FromImage(bImage)
        gr.Clear(Color.White)
        Dim rectPen = New Pen(cRectangleColor)
        gr.DrawRectangle(rectPen, 1, 1, iWidth, iHeight)
        rectPen.Dispose()
        Dim sf = New StringFormat()
        sf.Alignment = StringAlignment.Center
        Dim iPosH As Integer = iSeparation
        Dim textBrush As SolidBrush
        For Each element As StampElement In listText
            textBrush = New SolidBrush(element.cColor)
            gr.DrawString(element.sText, element.fFont, textBrush, CSng(iWidth / 2), iPosH, sf)
            textBrush.Dispose()
            iPosH += element.iHeight + iSeparation
        Next
        gr.Dispose()

        Return bImage

    End Function


    Private Class StampElement
        Public sText As String
        Public fFont As Font
        Public iWidth As Integer
        Public iHeight As Integer
        Public cColor As Color

        ''' <summary>
        ''' Measures on a throwaway 1x1 bitmap and truncates with Int, so a width of 100.7 becomes
        ''' 100.
        ''' </summary>
        Private Sub GetSize()
            Dim img As New Bitmap(1, 1)
            Dim g As Graphics = Graphics.FromImage(img)
            iWidth = CInt(Int(g.MeasureString(sText, fFont).Width))
            iHeight = CInt(Int(g.MeasureString(sText, fFont).Height))
            g.Dispose()
            img.Dispose()
        End Sub

        Public Sub New(ByVal _text As String, ByVal _font As Font, ByVal _color As Color)
            sText = _text
            fFont = _font
            cColor = _color
            GetSize()
        End Sub


    End Class
End Class
