''' <summary>
''' Checks that Gradient2.InterpolateLinear moves each channel linearly by position over the range.
''' At 25 of 0..100, red is 0+0.25·200=50, green is 100−25=75 and blue is 255−50=205. An empty range
''' 0..0 gives the first colour.
''' </summary>
Public Class GradientTests

    <Fact>
    Public Sub InterpolateLinearBlendsEachChannelAlongThePosition()
        Dim first As Color = Color.FromArgb(0, 100, 255)
        Dim second As Color = Color.FromArgb(200, 0, 55)
        Assert.Equal(Color.FromArgb(0, 100, 255).ToArgb, IconXT.Gradient2.InterpolateLinear(first, second, 0, 0, 100).ToArgb)
        Assert.Equal(Color.FromArgb(50, 75, 205).ToArgb, IconXT.Gradient2.InterpolateLinear(first, second, 25, 0, 100).ToArgb)
        Assert.Equal(Color.FromArgb(200, 0, 55).ToArgb, IconXT.Gradient2.InterpolateLinear(first, second, 100, 0, 100).ToArgb)
        Assert.Equal(first.ToArgb, IconXT.Gradient2.InterpolateLinear(first, second, 0, 0, 0).ToArgb)
    End Sub

End Class
