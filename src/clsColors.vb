''' <summary>
''' Draws a rounded-rectangle outline in one color, pairing a quarter arc at each corner with a
''' straight edge, clockwise from the top-left.
''' </summary>
Module clsColors
    Public Sub DrawRoundedRectangle( _
        ByVal objGraphics As Graphics, _
        ByVal m_intxAxis As Integer, _
        ByVal m_intyAxis As Integer, _
        ByVal m_intWidth As Integer, _
        ByVal m_intHeight As Integer, _
        ByVal m_diameter As Integer, _
        ByVal color As Color)

        Dim myPen As New Pen(color)
        Dim baseRectangle As RectangleF = New RectangleF(m_intxAxis, m_intyAxis, m_intWidth, m_intHeight)
        Dim arcSize As SizeF = New SizeF(m_diameter, m_diameter)
        ' One diameter-sized arc box starts at the top-left corner and is shifted to each next
        ' corner in turn, so the order of the moves below matters.
        Dim arc As RectangleF = New RectangleF(baseRectangle.Location, arcSize)

        objGraphics.DrawArc(myPen, arc, 180, 90)
        ' Edges stop CInt(diameter / 2) short of each corner; CInt rounds halves to even, so
        ' diameter 4 gives 2, 6 gives 3 and 5 gives 2.
        objGraphics.DrawLine(myPen, m_intxAxis + CInt(m_diameter / 2), m_intyAxis, m_intxAxis + m_intWidth - CInt(m_diameter / 2), m_intyAxis)
        arc.X = baseRectangle.Right - m_diameter

        objGraphics.DrawArc(myPen, arc, 270, 90)
        objGraphics.DrawLine(myPen, m_intxAxis + m_intWidth, m_intyAxis + CInt(m_diameter / 2), m_intxAxis + m_intWidth, m_intyAxis + m_intHeight - CInt(m_diameter / 2))
        arc.Y = baseRectangle.Bottom - m_diameter

        objGraphics.DrawArc(myPen, arc, 0, 90)
        objGraphics.DrawLine(myPen, m_intxAxis + CInt(m_diameter / 2), m_intyAxis + m_intHeight, m_intxAxis + m_intWidth - CInt(m_diameter / 2), m_intyAxis + m_intHeight)
        arc.X = baseRectangle.Left

        objGraphics.DrawArc(myPen, arc, 90, 90)
        objGraphics.DrawLine(myPen, m_intxAxis, m_intyAxis + CInt(m_diameter / 2), m_intxAxis, m_intyAxis + m_intHeight - CInt(m_diameter / 2))
        myPen.Dispose()
    End Sub
End Module
