' Paints menus in a red theme through the same ToolStripRenderer overrides and the same geometry
' as clsMenuRenderer, with mostly different colors. WinForms calls each hook during painting; most
' call the base renderer first and then draw over its output, disposing brushes and pens before
' returning. Selected or opened top-level items and selected dropdown items get a vertical
' gradient framed with DrawRoundedRectangle from clsColors, while text and arrows stay black.
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text


Public Class clsMenuRenderer2
    Inherits ToolStripRenderer

    Protected Overrides Sub InitializeItem(ByVal item As ToolStripItem)
        MyBase.InitializeItem(item)
        item.ForeColor = Color.Black
    End Sub

    Protected Overrides Sub Initialize(ByVal toolStrip As ToolStrip)
        MyBase.Initialize(toolStrip)
        toolStrip.ForeColor = Color.Black
    End Sub

    'Render Menu Background
    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)

        ' The horizontal gradient fades from indian red at the left edge to transparent at the
        ' right, letting the underlying pixels show through toward the right.
        Dim ToplinearGradientBrush As _
        New LinearGradientBrush(e.AffectedBounds, Color.IndianRed, Color.Transparent, LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(ToplinearGradientBrush, e.AffectedBounds)
        ToplinearGradientBrush.Dispose()
    End Sub

    'Render Image Margins
    Protected Overrides Sub OnRenderImageMargin(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)

        Dim backgroundImageMargin As _
        New LinearGradientBrush(e.AffectedBounds, Color.Brown, Color.Tomato, LinearGradientMode.Horizontal)
        Dim imageLine As New SolidBrush(Color.Brown)
        ' The brown divider and the white one beside it are one pixel wide each, at x = margin
        ' width and x = margin width + 1, from y = 2 down; a 30-pixel margin puts them at 30 and
        ' 31.
        Dim imageLineRectangle As New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)
        Dim imageLineRightRectangle As New Rectangle(e.AffectedBounds.Width + 1, 2, 1, e.AffectedBounds.Height)
        Dim imageLineRight As New SolidBrush(Color.White)
        Dim backgroundRectangle As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)
        Dim borderPen As New Pen(Color.IndianRed)
        ' Because a pen outline adds one pixel to each dimension, shrinking the box keeps the
        ' border visible: a 180 by 90 strip gets a border from (0,1) to (179,89).
        Dim borderRectangle As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)

        ' This white fill covers the whole strip and must come first; the margin, divider lines
        ' and border are then drawn over it.
        e.Graphics.FillRectangle(imageLineRight, backgroundRectangle)

        'Render Image Margin
        e.Graphics.FillRectangle(backgroundImageMargin, e.AffectedBounds)
        e.Graphics.FillRectangle(imageLine, imageLineRectangle)
        e.Graphics.FillRectangle(imageLineRight, imageLineRightRectangle)

        e.Graphics.DrawRectangle(borderPen, borderRectangle)
        backgroundImageMargin.Dispose()
        imageLine.Dispose()
        imageLineRight.Dispose()
        borderPen.Dispose()
    End Sub

    'Render checked items
    Protected Overrides Sub OnRenderItemCheck(ByVal e As ToolStripItemImageRenderEventArgs)
        MyBase.OnRenderItemCheck(e)

        ' Selected and unselected checks share the geometry, outer 20 by 20 at (3,1) and inner 18
        ' by 18 at (4,2), so only a one-pixel frame of the outer color shows; the image is drawn
        ' last at (5,3) so the fills cannot hide it.
        If e.Item.Selected Then
            'Draw checkbox outline
            Dim checkRectangle As New Rectangle(3, 1, 20, 20)
            Dim checkFillRectangle As New Rectangle(4, 2, 18, 18)

            Dim checkFillBrush As New SolidBrush(Color.IndianRed)
            Dim checkBrush As New SolidBrush(Color.Red)

            e.Graphics.FillRectangle(checkFillBrush, checkRectangle)
            e.Graphics.FillRectangle(checkBrush, checkFillRectangle)
            checkFillBrush.Dispose()
            checkBrush.Dispose()

            e.Graphics.DrawImage(e.Image, New System.Drawing.Point(5, 3))
        Else
            'Draw checkbox outline
            Dim checkRectangle As New Rectangle(3, 1, 20, 20)
            Dim checkFillRectangle As New Rectangle(4, 2, 18, 18)

            Dim checkFillBrush As New SolidBrush(Color.White)
            Dim checkBrush As New SolidBrush(Color.AntiqueWhite)

            e.Graphics.FillRectangle(checkFillBrush, checkRectangle)
            e.Graphics.FillRectangle(checkBrush, checkFillRectangle)
            checkFillBrush.Dispose()
            checkBrush.Dispose()

            e.Graphics.DrawImage(e.Image, New System.Drawing.Point(5, 3))
        End If
    End Sub

    'Render seperators
    Protected Overrides Sub OnRenderSeparator(ByVal e As System.Windows.Forms.ToolStripSeparatorRenderEventArgs)
        MyBase.OnRenderSeparator(e)

        Dim brush1 As New SolidBrush(Color.AntiqueWhite)
        Dim brush2 As New SolidBrush(Color.White)

        ' Rows 3 and 4 form a two-tone line that begins 32 pixels from the left; a 200-pixel
        ' separator yields stripes 168 pixels long ending at x = 199.
        Dim rectangle1 As New Rectangle(32, 3, e.Item.Width - 32, 1)
        Dim rectangle2 As New Rectangle(32, 4, e.Item.Width - 32, 1)


        e.Graphics.FillRectangle(brush1, rectangle1)
        e.Graphics.FillRectangle(brush2, rectangle2)
        brush1.Dispose()
        brush2.Dispose()
    End Sub

    Protected Overrides Sub OnRenderArrow(ByVal e As System.Windows.Forms.ToolStripArrowRenderEventArgs)
        ' Assigning the color first matters: the base method draws using e.ArrowColor.
        e.ArrowColor = Color.Black
        MyBase.OnRenderArrow(e)
    End Sub

    'Render Menu Items
    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderMenuItemBackground(e)

        If e.Item.Enabled = True Then

            If Not e.Item.IsOnDropDown = True AndAlso e.Item.Selected = True Then
                ' Fill inset: 3 pixels per side, 2 top and bottom. An 80 by 24 item gets
                ' (3,2,74,20); the WhiteSmoke outline then covers x 2 to 76, y 1 to 22, and the
                ' White one x 1 to 77, y 0 to 23.
                Dim rectangle1 As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)

                Dim linearGradientBrush1 As _
                    New LinearGradientBrush(rectangle1, Color.Red, Color.Firebrick, LinearGradientMode.Vertical)

                Dim solidbrush1 As New SolidBrush(Color.WhiteSmoke)

                e.Graphics.FillRectangle(linearGradientBrush1, rectangle1)
                DrawRoundedRectangle(e.Graphics, rectangle1.Left - 1, rectangle1.Top - 1, rectangle1.Width, rectangle1.Height + 1, 4, Color.WhiteSmoke)
                DrawRoundedRectangle(e.Graphics, rectangle1.Left - 2, rectangle1.Top - 2, rectangle1.Width + 2, rectangle1.Height + 3, 4, Color.White)
                linearGradientBrush1.Dispose()
                solidbrush1.Dispose()

                e.Item.ForeColor = Color.Black
            ElseIf e.Item.IsOnDropDown = True AndAlso e.Item.Selected = True Then
                ' On a dropdown the fill begins one pixel further right than on the bar, and only
                ' one outline is drawn, using diameter 6.
                Dim rectangle1 As New Rectangle(4, 2, e.Item.Width - 6, e.Item.Height - 4)

                Dim linearGradientBrush1 As _
                    New LinearGradientBrush(rectangle1, Color.Red, Color.Maroon, LinearGradientMode.Vertical)

                Dim solidbrush1 As New SolidBrush(Color.DarkRed)


                e.Graphics.FillRectangle(linearGradientBrush1, rectangle1)
                DrawRoundedRectangle(e.Graphics, rectangle1.Left - 1, rectangle1.Top - 1, rectangle1.Width, rectangle1.Height + 1, 6, Color.White)
                linearGradientBrush1.Dispose()
                solidbrush1.Dispose()


                e.Item.ForeColor = Color.Black
            End If

            ' Checked independently after the branches above, so an open top-level item is painted
            ' with this gradient even when it is also selected. The cast runs before the
            ' IsOnDropDown test and requires a ToolStripMenuItem.
            If DirectCast(e.Item, ToolStripMenuItem).DropDown.Visible = True AndAlso e.Item.IsOnDropDown = False Then
                Dim rectangle1 As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)

                Dim linearGradientBrush1 As _
                    New LinearGradientBrush(rectangle1, Color.OrangeRed, Color.Salmon, LinearGradientMode.Vertical)

                Dim solidbrush1 As New SolidBrush(Color.Red)


                e.Graphics.FillRectangle(linearGradientBrush1, rectangle1)
                DrawRoundedRectangle(e.Graphics, rectangle1.Left - 1, rectangle1.Top - 1, rectangle1.Width, rectangle1.Height + 1, 4, Color.WhiteSmoke)
                DrawRoundedRectangle(e.Graphics, rectangle1.Left - 2, rectangle1.Top - 2, rectangle1.Width + 2, rectangle1.Height + 3, 4, Color.White)
                linearGradientBrush1.Dispose()
                solidbrush1.Dispose()


                e.Item.ForeColor = Color.Black
            End If
        End If
    End Sub

End Class
