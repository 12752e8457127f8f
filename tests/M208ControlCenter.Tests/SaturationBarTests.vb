Imports System.Drawing

''' <summary>The SaturationBar draws 0-100 % as a yellow, green or red bar and clamps other values.</summary>
Public Class SaturationBarTests

    <Theory>
    <InlineData(5, 5, "Yellow")>
    <InlineData(6, 6, "LimeGreen")>
    <InlineData(90, 90, "LimeGreen")>
    <InlineData(91, 91, "Red")>
    <InlineData(150, 100, "Red")>
    <InlineData(-20, 0, "Yellow")>
    Public Sub BarHasTheBandColourAndClampedLength(ByVal value As Integer, ByVal shown As Integer, ByVal colour As String)
        ' A 200 px wide bar gives 2 px per percent, so the fill covers pixels 0 to 2·shown−1. For
        ' 5 % the fill ends at pixel 9, the black edge is at 10 and the empty rest starts at 11.
        Using bar As New SaturationBar.SaturationBar With {.Size = New Size(200, 10)}
            bar.Momentanwert = value
            ' The property reads back the clamped value: 150 becomes 100 and −20 becomes 0. The
            ' cases 5, 6, 90 and 91 mark the band edges: up to 5 is yellow, 6 to 90 is green and
            ' from 91 on is red.
            Assert.Equal(shown, bar.Momentanwert)
            Dim image As Bitmap = DirectCast(bar.BackgroundImage, Bitmap)
            ' 2 px per percent filled, then the black edge line, then the empty rest.
            If shown > 0 Then Assert.Equal(Color.FromName(colour).ToArgb(), image.GetPixel(2 * shown - 1, 5).ToArgb())
            ' At 100 % pixel 200 lies outside the bitmap, so there is no edge or empty part to
            ' check. At 0 % the fill check above is skipped, since pixel −1 does not exist.
            If shown < 100 Then
                Assert.Equal(Color.Black.ToArgb(), image.GetPixel(2 * shown, 5).ToArgb())
                Assert.Equal(image.GetPixel(199, 5).ToArgb(), image.GetPixel(2 * shown + 1, 5).ToArgb())
                ' The empty colour must differ from the band colour. Otherwise the check above
                ' would also pass if the fill ran on to pixel 199.
                Assert.NotEqual(image.GetPixel(199, 5).ToArgb(), Color.FromName(colour).ToArgb())
            End If
        End Using
    End Sub

    <Fact>
    Public Sub ResizeRedrawsTheBarAtTheNewWidth()
        Using bar As New SaturationBar.SaturationBar With {.Size = New Size(200, 10), .Momentanwert = 50}
            ' At 100 px wide there is 1 px per percent. At 50 % the green ends at pixel 49 and the
            ' edge is at 50, checked on the middle row, 10 of 20.
            bar.Size = New Size(100, 20)
            Dim image As Bitmap = DirectCast(bar.BackgroundImage, Bitmap)
            Assert.Equal(New Size(100, 20), image.Size)
            Assert.Equal(Color.LimeGreen.ToArgb(), image.GetPixel(49, 10).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), image.GetPixel(50, 10).ToArgb())
        End Using
    End Sub
End Class
