' Paints a green-and-white theme for tool strips and menus by overriding ToolStripRenderer drawing
' hooks. Each hook except the arrow one calls the base implementation first and then paints over
' its result. Text colour is forced to black when the strip and each item are initialized, and
' again whenever a menu item background is painted. Every brush and pen is created inside a paint
' call and disposed before that call returns, so no drawing state is kept between calls.
Option Explicit On
Option Strict On
Option Infer On

Imports System.Drawing.Drawing2D

Public Class clsMenuRenderer4
    Inherits ToolStripRenderer

    ''' <summary>
    ''' Runs for each item the strip sets up with this renderer, so items have black text before
    ''' their first paint.
    ''' </summary>
    Protected Overloads Overrides Sub InitializeItem(ByVal item As ToolStripItem)
        MyBase.InitializeItem(item)
        item.ForeColor = Color.Black
    End Sub

    Protected Overrides Sub Initialize(ByVal toolStrip As ToolStrip)
        MyBase.Initialize(toolStrip)
        toolStrip.ForeColor = Color.Black

    End Sub

    Protected Overloads Overrides Sub OnRenderToolStripBackground(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)

        ' The horizontal gradient fades from LawnGreen at the left edge to transparent at the
        ' right, so whatever the base painted shows through more toward the right.
        Dim backBrush As New LinearGradientBrush(e.AffectedBounds, Color.LawnGreen, Color.Transparent, LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(backBrush, e.AffectedBounds)
        backBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Paint order matters: the whole strip is first filled white, then the margin gradient, then a
    ''' LightGreen line at x equal to the margin width with a white line one pixel to its right, and
    ''' finally a WhiteSmoke outline. For a 25-pixel margin the two lines sit at x=25 and x=26,
    ''' starting at y=2.
    ''' </summary>
    Protected Overloads Overrides Sub OnRenderImageMargin(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)
        Dim backBrush As New LinearGradientBrush(e.AffectedBounds, Color.GreenYellow, Color.LightGreen, LinearGradientMode.Horizontal)

        Dim lineBrush As New SolidBrush(Color.LightGreen)
        Dim lineRectangle As New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)

        Dim backBrush3 As New SolidBrush(Color.White)
        Dim backRectangle3 As New Rectangle(e.AffectedBounds.Width + 1, 2, 1, e.AffectedBounds.Height)

        Dim backBrush4 As New SolidBrush(Color.White)
        Dim backRectangle4 As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)
        Dim drPen As New Pen(Color.WhiteSmoke)
        ' The outline starts one pixel down and is one pixel narrower and two shorter than the
        ' strip, so DrawRectangle's right and bottom edges land inside the strip.
        Dim backRectangle5 As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)

        e.Graphics.FillRectangle(backBrush4, backRectangle4)
        e.Graphics.FillRectangle(backBrush, e.AffectedBounds)
        e.Graphics.FillRectangle(lineBrush, lineRectangle)
        e.Graphics.FillRectangle(backBrush3, backRectangle3)
        e.Graphics.DrawRectangle(drPen, backRectangle5)
        backBrush.Dispose()
        lineBrush.Dispose()
        backBrush3.Dispose()
        backBrush4.Dispose()
        drPen.Dispose()
    End Sub

    ''' <summary>
    ''' Uses fixed coordinates: a 20x20 outer square at (3,1), an 18x18 inner square at (4,2), and
    ''' the check image at (5,3). The image is drawn last so it sits on top, and selection changes
    ''' only the two square colours.
    ''' </summary>
    Protected Overloads Overrides Sub OnRenderItemCheck(ByVal e As System.Windows.Forms.ToolStripItemImageRenderEventArgs)
        MyBase.OnRenderItemCheck(e)
        If e.Item.Selected Then
            Dim backRectangle4 As New Rectangle(3, 1, 20, 20)
            Dim backRectangle5 As New Rectangle(4, 2, 18, 18)

            Dim sColor1 As New SolidBrush(Color.Chartreuse)
            Dim sColor2 As New SolidBrush(Color.LawnGreen)

            e.Graphics.FillRectangle(sColor1, backRectangle4)
            e.Graphics.FillRectangle(sColor2, backRectangle5)
            sColor1.Dispose()
            sColor2.Dispose()
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
        Else
            Dim backRectangle4 As New Rectangle(3, 1, 20, 20)
            Dim backRectangle5 As New Rectangle(4, 2, 18, 18)

            Dim sColor1 As New SolidBrush(Color.White)
            Dim sColor2 As New SolidBrush(Color.AntiqueWhite)

            e.Graphics.FillRectangle(sColor1, backRectangle4)
            e.Graphics.FillRectangle(sColor2, backRectangle5)
            sColor1.Dispose()
            sColor2.Dispose()

            e.Graphics.DrawImage(e.Image, New Point(5, 3))
        End If
    End Sub
    ''' <summary>
    ''' Draws two one-pixel lines at y=3 and y=4, both starting at x=32; for an item 150 pixels wide
    ''' each line is 118 pixels long.
    ''' </summary>
    Protected Overrides Sub OnRenderSeparator(ByVal e As ToolStripSeparatorRenderEventArgs)
        MyBase.OnRenderSeparator(e)
        Dim sColor1 As New SolidBrush(Color.AntiqueWhite)
        Dim backRectangle4 As New Rectangle(32, 3, e.Item.Width - 32, 1)
        Dim sColor2 As New SolidBrush(Color.White)
        Dim backRectangle5 As New Rectangle(32, 4, e.Item.Width - 32, 1)
        e.Graphics.FillRectangle(sColor1, backRectangle4)
        e.Graphics.FillRectangle(sColor2, backRectangle5)
        sColor1.Dispose()
        sColor2.Dispose()

    End Sub
    Protected Overrides Sub OnRenderArrow(ByVal e As ToolStripArrowRenderEventArgs)
        ' ArrowColor must be set before the base call, because the base draws the arrow with
        ' whatever colour the event args hold.
        e.ArrowColor = Color.Black
        MyBase.OnRenderArrow(e)
    End Sub
    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As ToolStripItemRenderEventArgs)


        MyBase.OnRenderMenuItemBackground(e)
        ' Disabled items get only the base background, with no highlight painted over it.
        If e.Item.Enabled Then

            If (e.Item.IsOnDropDown = False) AndAlso (e.Item.Selected) Then
                ' For a top-level item 60x22 the highlight rectangle is (3,2,54,18), and the two
                ' rounded outlines are drawn one and two pixels outside it.
                Dim backRectangle As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)

                Dim backBrush As New LinearGradientBrush(backRectangle, Color.WhiteSmoke, Color.LightGreen, LinearGradientMode.Vertical)
                Dim sColor1 As New SolidBrush(Color.WhiteSmoke)

                e.Graphics.FillRectangle(backBrush, backRectangle)
                clsColors.DrawRoundedRectangle(e.Graphics, backRectangle.Left - 1, backRectangle.Top - 1, backRectangle.Width, backRectangle.Height + 1, 4, Color.WhiteSmoke)
                clsColors.DrawRoundedRectangle(e.Graphics, backRectangle.Left - 2, backRectangle.Top - 2, backRectangle.Width + 2, backRectangle.Height + 3, 4, Color.White)
                backBrush.Dispose()
                sColor1.Dispose()
                e.Item.ForeColor = Color.Black
            ElseIf (e.Item.IsOnDropDown = True) AndAlso (e.Item.Selected) Then
                ' Drop-down items start the highlight one pixel further right at x=4 and get a
                ' single rounded outline.
                Dim backRectangle As New Rectangle(4, 2, e.Item.Width - 6, e.Item.Height - 4)

                Dim backBrush As New LinearGradientBrush(backRectangle, Color.WhiteSmoke, Color.LightGreen, LinearGradientMode.Vertical)
                Dim sColor1 As New SolidBrush(Color.WhiteSmoke)

                e.Graphics.FillRectangle(backBrush, backRectangle)
                clsColors.DrawRoundedRectangle(e.Graphics, backRectangle.Left - 1, backRectangle.Top - 1, backRectangle.Width, backRectangle.Height + 1, 6, Color.White)
                backBrush.Dispose()
                sColor1.Dispose()
                e.Item.ForeColor = Color.Black
            End If

            ' Runs after the hover branch, so while a top-level item's drop-down is open its
            ' darker sea-green fill paints over the hover highlight. The DirectCast requires the
            ' item to be a ToolStripMenuItem and throws InvalidCastException otherwise.
            If (DirectCast(e.Item, ToolStripMenuItem).DropDown.Visible = True) AndAlso (e.Item.IsOnDropDown = False) Then
                Dim backRectangle As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)

                Dim backBrush As New LinearGradientBrush(backRectangle, Color.MediumSeaGreen, Color.LightSeaGreen, LinearGradientMode.Vertical)
                Dim sColor1 As New SolidBrush(Color.Green)

                e.Graphics.FillRectangle(backBrush, backRectangle)
                clsColors.DrawRoundedRectangle(e.Graphics, backRectangle.Left - 1, backRectangle.Top - 1, backRectangle.Width, backRectangle.Height + 1, 4, Color.WhiteSmoke)
                clsColors.DrawRoundedRectangle(e.Graphics, backRectangle.Left - 2, backRectangle.Top - 2, backRectangle.Width + 2, backRectangle.Height + 3, 4, Color.White)
                backBrush.Dispose()
                sColor1.Dispose()
                e.Item.ForeColor = Color.Black
            End If
        End If
    End Sub

End Class
