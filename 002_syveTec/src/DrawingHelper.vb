Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

''' <summary>
''' Drawing helpers of the syveTec controls: gradients, watermark pictures and aligned text.
''' </summary>
Public Class DrawingHelper

    Public Shared Sub PaintGradientRectangle(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal Color1 As Color, ByVal Color2 As Color, ByVal Mode As LinearGradientMode)
        ' Zero or negative sizes return early, because LinearGradientBrush throws on an empty
        ' rectangle.
        If w < 1 OrElse h < 1 Then Return
        Dim rect As New Rectangle(x, y, w, h)
        Using br As New LinearGradientBrush(rect, Color1, Color2, Mode)
            g.FillRectangle(br, rect)
        End Using
    End Sub

    ''' <summary>
    ''' Draws the picture faded, at the given size and aligned inside the area.
    ''' </summary>
    Public Shared Sub PaintWatermark(ByVal g As Graphics, ByVal img As Image, ByVal Area As Rectangle, ByVal ImgSize As Size, ByVal Align As ContentAlignment)
        If img Is Nothing Then Return
        Dim target As New Rectangle(AlignedPoint(Area, ImgSize, Align), ImgSize)
        ' A new ColorMatrix starts as identity, so setting only Matrix33 scales alpha to 30% and
        ' leaves the colours unchanged.
        Dim matrix As New ColorMatrix With {.Matrix33 = 0.3F}
        Using attr As New ImageAttributes
            attr.SetColorMatrix(matrix)
            ' The whole source image is scaled into target, so ImgSize decides the drawn size,
            ' whatever the picture's own size is.
            g.DrawImage(img, target, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, attr)
        End Using
    End Sub

    Public Shared Sub WriteText(ByVal g As Graphics, ByVal Text As String, ByVal TextFont As Font, ByVal Align As ContentAlignment, ByVal Quality As VALBEVEXEnums.TextRendering, ByVal TextColor As Color, ByVal Rect As RectangleF)
        ' Only ClearTypeGridFit maps to the ClearType hint; ClearType and any other value get
        ' AntiAlias. The hint stays set on the caller's Graphics after the call.
        Select Case Quality
            Case VALBEVEXEnums.TextRendering.ClearTypeGridFit
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Case Else
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        End Select
        Using sf As StringFormat = AlignedFormat(Align), br As New SolidBrush(TextColor)
            g.DrawString(Text, TextFont, br, Rect, sf)
        End Using
    End Sub

    ''' <summary>
    ''' The string format that places text at the given alignment.
    ''' </summary>
    Public Shared Function AlignedFormat(ByVal Align As ContentAlignment) As StringFormat
        ' Left and Top alignments fall through both Select statements and keep the default Near.
        Dim sf As New StringFormat
        Select Case Align
            Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                sf.Alignment = StringAlignment.Center
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                sf.Alignment = StringAlignment.Far
        End Select
        Select Case Align
            Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                sf.LineAlignment = StringAlignment.Center
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                sf.LineAlignment = StringAlignment.Far
        End Select
        Return sf
    End Function

    ''' <summary>
    ''' The top left corner of an item of the given size aligned inside the area.
    ''' </summary>
    Public Shared Function AlignedPoint(ByVal Area As Rectangle, ByVal ItemSize As Size, ByVal Align As ContentAlignment) As Point
        Dim sf As StringFormat = AlignedFormat(Align)
        ' This relies on StringAlignment being Near = 0, Center = 1 and Far = 2, so the offset is
        ' 0, half or all of the free space. For width 100 and an item of 20: Center gives 1*80\2 =
        ' 40 and Far gives 2*80\2 = 80. An item larger than the area gets a negative offset; for
        ' example, 20 centred in 10 gives -5.
        Dim x As Integer = Area.Left + CInt(sf.Alignment) * (Area.Width - ItemSize.Width) \ 2
        Dim y As Integer = Area.Top + CInt(sf.LineAlignment) * (Area.Height - ItemSize.Height) \ 2
        Return New Point(x, y)
    End Function

End Class
