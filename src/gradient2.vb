Imports System.Drawing
Imports System.Drawing.Drawing2D

Module Gradient2

    Public Sub Drawgradient(ByVal g As Graphics, ByVal color1 As Color, ByVal color2 As Color, ByVal rect As Rectangle)

        Dim pointColor As Pen = Nothing
        Dim c As Color

        ' The loop runs from 0 to Height inclusive, so it draws Height + 1 lines. Color changes
        ' along y only.
        For y As Integer = 0 To rect.Height
            ' Color of the current line, interpolated along the y axis only
            c = InterpolateLinear(color1, color2, y, 0, rect.Height)
            pointColor = New Pen(c)

            g.DrawLine(pointColor, rect.X, rect.Top + y, rect.Right, rect.Top + y)

            pointColor.Dispose()
        Next y

    End Sub

    ''' <summary>
    ''' Each channel is blended linearly. For red going from 0 to 200, position 25 in 0..100 gives
    ''' 50. Alpha is always 255. An empty range (a bar of height 0) gives the first colour.
    ''' </summary>
    Public Function InterpolateLinear(ByVal first As Color, ByVal second As Color, ByVal position As Single, ByVal startc As Single, ByVal endc As Single) As Color
        If endc = startc Then Return first
        'Gets interpolated color at 'position' between start and end
        Dim resultR As Double = (second.R * (position - startc) + first.R * (endc - position)) / (endc - startc)
        Dim resultG As Double = (second.G * (position - startc) + first.G * (endc - position)) / (endc - startc)
        Dim resultB As Double = (second.B * (position - startc) + first.B * (endc - position)) / (endc - startc)

        Return Color.FromArgb(Math.Round(resultR), Math.Round(resultG), Math.Round(resultB))
    End Function

End Module
