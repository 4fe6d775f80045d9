''' <summary>
''' Draws one black outline with clsColors.DrawRoundedRectangle at x 2, y 3, 30 by 20, onto a
''' magenta 40 by 30 bitmap and checks it pixel by pixel. The midpoints of the edges and the points
''' one pixel in from each corner must be black, the exact corners must not be, and nothing outside
''' the outline band may be black.
''' </summary>
Public Class ClsColorsTests
    <Fact>
    Public Sub DrawRoundedRectangleDrawsARoundedOutlineOnly()
        Dim bitmap As New Bitmap(40, 30)
        Using g = Graphics.FromImage(bitmap)
            g.Clear(Color.Magenta)
            clsColors.DrawRoundedRectangle(g, 2, 3, 30, 20, 6, Color.Black)
        End Using
        Dim painted = Function(x As Integer, y As Integer) bitmap.GetPixel(x, y).ToArgb() = Color.Black.ToArgb()

        ' Edges on x 2 and 32, y 3 and 23; the corners themselves are cut by the arcs.
        For Each p In {New Point(17, 3), New Point(17, 23), New Point(2, 13), New Point(32, 13),
                       New Point(3, 4), New Point(31, 4), New Point(3, 22), New Point(31, 22)}
            Assert.True(painted(p.X, p.Y), $"({p.X}, {p.Y}) unpainted")
        Next
        For Each p In {New Point(2, 3), New Point(32, 3), New Point(2, 23), New Point(32, 23)}
            Assert.False(painted(p.X, p.Y), $"corner ({p.X}, {p.Y}) painted")
        Next
        ' Nothing inside the outline and nothing outside it.
        For x = 0 To 39
            For y = 0 To 29
                ' The band is two pixels deep inside each edge: x 2–3 and 31–32, y 3–4 and 22–23.
                Dim onOutline = (x >= 2 AndAlso x <= 32 AndAlso y >= 3 AndAlso y <= 23) AndAlso
                    (x <= 3 OrElse x >= 31 OrElse y <= 4 OrElse y >= 22)
                If Not onOutline Then Assert.False(painted(x, y), $"({x}, {y}) painted")
            Next
        Next
    End Sub
End Class
