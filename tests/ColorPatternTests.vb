Imports Xunit

''' <summary>The palette routines that the palette window paints with.</summary>
Public Class ColorPatternTests

    ''' <summary>
    ''' Alpha 1 marks a swatch that a routine never painted, because the tests expect every painted
    ''' swatch to have alpha 255.
    ''' </summary>
    Private Shared ReadOnly Untouched As Color = Color.FromArgb(1, 2, 3, 4)

    Private Shared Function Swatches(ByVal count As Integer) As Panel()
        Return Enumerable.Range(0, count).Select(Function(i) New Panel With {.BackColor = Untouched}).ToArray()
    End Function

    <Fact>
    Public Sub FixedPalettes_PaintIndices0To272AndNothingAbove()
        Dim palettes As Action(Of Panel())() = {
            Sub(p) SetColorCube(p), Sub(p) SetContinuanceTone(p), Sub(p) SetWindowsOS(p), Sub(p) SetMacOS(p)}
        For Each paint As Action(Of Panel()) In palettes
            ' 274 panels is one more than the 273 a palette fills, so index 273 shows whether a
            ' routine writes past its range.
            Dim panels As Panel() = Swatches(274)
            paint(panels)
            Assert.All(panels.Take(273), Sub(p) Assert.Equal(255, p.BackColor.A))
            Assert.Equal(Untouched, panels(273).BackColor)
        Next
    End Sub

    <Fact>
    Public Sub GrayScale_RampsDownFromWhiteAndStaysBlackPast255()
        Dim panels As Panel() = Swatches(300)
        GrayScale(panels)
        Assert.Equal(Color.FromArgb(255, 255, 255), panels(0).BackColor)
        ' Index i expects the level 255 − i, so 255 − 128 = 127; from index 255 on the level holds
        ' at 0 instead of going below it.
        Assert.Equal(Color.FromArgb(127, 127, 127), panels(128).BackColor)
        Assert.All(panels.Skip(255), Sub(p) Assert.Equal(Color.FromArgb(0, 0, 0), p.BackColor))
    End Sub
End Class
