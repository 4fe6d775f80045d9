''' <summary>
''' A ToolStripRenderer that paints menus and toolbars with colours read from My.Settings, plus a
''' fixed white outline and black text for open top-level menus. WinForms calls Initialize and
''' InitializeItem to set starting text colours, then calls the OnRender overrides during each
''' paint. Most overrides let the base class draw first and then paint gradients, lines and borders
''' over its result. Brushes and pens are created in each call and disposed before it ends, so no
''' drawing state is kept between paints. OnRenderMenuItemBackground also rewrites each item's
''' ForeColor, so text colour follows the selection state whenever an item is repainted.
''' </summary>
Public Class MenuRenderer
    Inherits ToolStripRenderer

    Protected Overrides Sub InitializeItem(ByVal item As ToolStripItem)
        MyBase.InitializeItem(item)
        ' This is only the item's starting text colour; OnRenderMenuItemBackground overwrites
        ' ForeColor on every paint of an enabled item.
        item.ForeColor = My.Settings.Colours1
    End Sub

    Protected Overrides Sub Initialize(ByVal toolStrip As ToolStrip)
        MyBase.Initialize(toolStrip)
        ' Set once, when the renderer is attached to the strip; items keep the ForeColor given to
        ' them above.
        toolStrip.ForeColor = My.Settings.Colours2
    End Sub

    'menu background !!!
    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)
        ' Horizontal gradient from Colours3 on the left to Colours4 on the right, drawn over what
        ' the base class painted.
        Dim brushBackground As New System.Drawing.Drawing2D.LinearGradientBrush(e.AffectedBounds, My.Settings.Colours3, My.Settings.Colours4, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(brushBackground, e.AffectedBounds)
        brushBackground.Dispose()
    End Sub

    'menus left background !!!
    Protected Overrides Sub OnRenderImageMargin(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)

        ' For a drop-down, AffectedBounds here is the image strip down its left side.
        Dim brushLeft As New System.Drawing.Drawing2D.LinearGradientBrush(e.AffectedBounds, My.Settings.Colours5, My.Settings.Colours6, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Dim shadowPen As System.Drawing.Pen
        Dim shadowBrush As SolidBrush = New SolidBrush(My.Settings.Colours7)
        Dim brushshadow As New System.Drawing.SolidBrush(My.Settings.Colours8)
        ' Two 1-pixel vertical lines just right of the margin, starting at y=2; a margin 25 pixels
        ' wide puts them at x=25 and x=26.
        Dim Marginbounds As New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)
        Dim Marginbounds1 As New Rectangle(e.AffectedBounds.Width + 1, 2, 1, e.AffectedBounds.Height)
        Dim brushBackground1 As New System.Drawing.SolidBrush(My.Settings.Colours9)
        Dim r As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)

        shadowPen = New System.Drawing.Pen(My.Settings.Colours10)
        ' DrawRectangle covers Width+1 by Height+1 pixels, so for a 200x100 strip this border
        ' spans x 0 to 199 and y 1 to 99.
        Dim r2 As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)
        ' Order matters: the whole strip gets Colours9 first, then the margin gradient and the two
        ' lines, and the border goes last so it stays on top.
        e.Graphics.FillRectangle(brushBackground1, r)
        e.Graphics.FillRectangle(brushLeft, e.AffectedBounds)
        e.Graphics.FillRectangle(shadowBrush, Marginbounds)
        e.Graphics.FillRectangle(brushshadow, Marginbounds1)

        e.Graphics.DrawRectangle(shadowPen, r2)
        brushLeft.Dispose()
        shadowBrush.Dispose()
        brushshadow.Dispose()
        brushBackground1.Dispose()
        shadowPen.Dispose()
    End Sub

    'drop down checked background !!!
    Protected Overrides Sub OnRenderItemCheck(ByVal e As ToolStripItemImageRenderEventArgs)
        MyBase.OnRenderItemCheck(e)
        ' Hovered items use Colours11 and Colours12, all others Colours13 and Colours14. Both
        ' branches draw a 20x20 box at (3,1) with an 18x18 fill inset by one pixel, then the check
        ' image at (5,3). These positions are fixed and do not scale with the item's size.
        If e.Item.Selected Then

            Dim bounds As New Rectangle(3, 1, 20, 20)
            Dim bounds1 As New Rectangle(4, 2, 18, 18)
            Dim brushchecked As New System.Drawing.SolidBrush(My.Settings.Colours11)
            Dim brushchecked1 As New System.Drawing.SolidBrush(My.Settings.Colours12)
            e.Graphics.FillRectangle(brushchecked, bounds)
            e.Graphics.FillRectangle(brushchecked1, bounds1)
            brushchecked.Dispose()
            brushchecked1.Dispose()
            e.Graphics.DrawImage(e.Image, New Point(5, 3))

        Else
            Dim bounds As New Rectangle(3, 1, 20, 20)
            Dim bounds1 As New Rectangle(4, 2, 18, 18)
            Dim brushchecked As New System.Drawing.SolidBrush(My.Settings.Colours13)
            Dim brushchecked1 As New System.Drawing.SolidBrush(My.Settings.Colours14)
            e.Graphics.FillRectangle(brushchecked, bounds)
            e.Graphics.FillRectangle(brushchecked1, bounds1)
            brushchecked.Dispose()
            brushchecked1.Dispose()
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
        End If
    End Sub

    'separator !!!
    Protected Overrides Sub OnRenderSeparator(ByVal e As System.Windows.Forms.ToolStripSeparatorRenderEventArgs)
        MyBase.OnRenderSeparator(e)
        Dim brushSeparator As New System.Drawing.SolidBrush(My.Settings.Colours15)
        Dim brushSeparator1 As New System.Drawing.SolidBrush(My.Settings.Colours16)
        Dim bounds As New Rectangle(32, 3, e.Item.Width - 32, 1)
        Dim bounds1 As New Rectangle(32, 4, e.Item.Width - 32, 1)
        e.Graphics.FillRectangle(brushSeparator, bounds)
        e.Graphics.FillRectangle(brushSeparator1, bounds1)
        brushSeparator.Dispose()
        brushSeparator1.Dispose()

    End Sub


    Protected Overrides Sub OnRenderArrow(ByVal e As System.Windows.Forms.ToolStripArrowRenderEventArgs)
        ' Must come before the base call, because the base draws the arrow with e.ArrowColor.
        e.ArrowColor = My.Settings.Colours17
        MyBase.OnRenderArrow(e)
    End Sub

    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)
        MyBase.OnRenderMenuItemBackground(e)
        ' Disabled items get only the base background and keep whatever ForeColor they last had.
        If e.Item.Enabled Then

            Dim menuItemSelected As Integer

            ' Checks for a selected top-level item first; the flag is worked out again further
            ' down for items on a drop-down.
            If (e.Item.IsOnDropDown = False AndAlso e.Item.Selected = True) Then
                menuItemSelected = 1
            Else
                menuItemSelected = 0
            End If

            If menuItemSelected = 1 Then
                ' Inset 3 pixels left and 2 top; a 60x24 item gives the rectangle (3,2,54,20). The
                ' outlines that follow go 1 and 2 pixels outside it.
                Dim rect As Rectangle = New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim brushBackground As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, My.Settings.Colours18, My.Settings.Colours19, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                Dim Shadow As New System.Drawing.SolidBrush(My.Settings.Colours20)
                e.Graphics.FillRectangle(brushBackground, rect)



                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 4, My.Settings.Colours21)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 2, rect.Top - 2, rect.Width + 2, rect.Height + 3, 4, My.Settings.Colours22)
                brushBackground.Dispose()
                Shadow.Dispose()

                ' The Else below sets the text back to Colours1 once the item is no longer selected.
                e.Item.ForeColor = My.Settings.Colours23


            Else

                If e.Item.IsOnDropDown AndAlso e.Item.Selected = True Then
                    menuItemSelected = 1
                Else
                    menuItemSelected = 0
                End If
                If menuItemSelected = 1 Then
                    ' A drop-down highlight starts one pixel further right than a top-level one
                    ' and gets a single outline.
                    Dim rect As Rectangle = New Rectangle(4, 2, e.Item.Width - 6, e.Item.Height - 4)
                    Dim brushBackground As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, My.Settings.Colours24, My.Settings.Colours25, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                    Dim Shadow As New System.Drawing.SolidBrush(My.Settings.Colours26)
                    e.Graphics.FillRectangle(brushBackground, rect)



                    clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 6, My.Settings.Colours27)
                    brushBackground.Dispose()
                    Shadow.Dispose()

                    e.Item.ForeColor = My.Settings.Colours28


                Else
                    ' Any enabled item that is not selected returns to Colours1, which undoes
                    ' Colours23 or Colours28 left by an earlier paint.
                    e.Item.ForeColor = My.Settings.Colours1
                End If
            End If


            ' This runs after the selection branches. A top-level item whose drop-down is open is
            ' therefore repainted with Colours29 and Colours30 and black text even when it is no
            ' longer hovered. Every item that reaches this line must be a ToolStripMenuItem, or
            ' DirectCast throws InvalidCastException.
            If DirectCast(e.Item, System.Windows.Forms.ToolStripMenuItem).DropDown.Visible = True AndAlso e.Item.IsOnDropDown = False Then
                Dim rect As Rectangle = New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim brushBackground As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, My.Settings.Colours29, My.Settings.Colours30, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                Dim Shadow As New System.Drawing.SolidBrush(My.Settings.Colours31)
                e.Graphics.FillRectangle(brushBackground, rect)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 4, My.Settings.Colours32)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 2, rect.Top - 2, rect.Width + 2, rect.Height + 3, 4, System.Drawing.Color.White)
                brushBackground.Dispose()
                Shadow.Dispose()
                e.Item.ForeColor = Color.Black
            End If

        End If

    End Sub


End Class
