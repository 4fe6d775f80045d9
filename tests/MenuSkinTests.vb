Imports System.Reflection

''' <summary>
''' Each theory runs once per skin, paints one renderer call into a magenta bitmap, and compares
''' chosen pixels with that skin's palette. The pixel positions fix each skin's layout, so moving
''' anything in a skin breaks every theory that samples it.
''' </summary>
Public Class MenuSkinTests
    ' Every bitmap starts in this colour, so a pixel that keeps it was not painted.
    Private Shared ReadOnly Unpainted As Color = Color.Magenta

    ''' <summary>The colours a skin paints with; the defaults are those that the four fixed skins share.</summary>
    Private Class Palette
        ''' <summary>
        ''' These eleven have no default because every branch of PaletteOf sets all of them; the
        ''' defaulted fields below are overridden only in the user-colour branch.
        ''' </summary>
        Public Divider, Border, Strip, TopFill, TopEnd, DropFill, DropEnd, OpenFill, OpenEnd, CheckedFrame, CheckedFill As Color
        ''' <summary>
        ''' StripEnd defaults to the unpainted colour, so for the four fixed skins the strip test
        ''' expects the bar's right end to still show the magenta background.
        ''' </summary>
        Public DividerLight As Color = Color.White, Sheet As Color = Color.White, Text As Color = Color.Black, StripEnd As Color = Unpainted
        Public TopRim As Color = Color.WhiteSmoke, TopOuterRim As Color = Color.White, TopText As Color = Color.Black
        Public DropRim As Color = Color.White, DropText As Color = Color.Black, OpenRim As Color = Color.WhiteSmoke
        Public CheckFrame As Color = Color.White, CheckFill As Color = Color.AntiqueWhite
        Public Groove As Color = Color.AntiqueWhite, GrooveLight As Color = Color.White, Arrow As Color = Color.Black
    End Class

    ' The user's colour n, as this test puts it into My.Settings for MenuRenderer.
    Private Shared Function UserColour(n As Integer) As Color
        ' The colour is opaque, and each channel is a multiple of n modulo 256. The multipliers
        ' are odd, so n from 1 to 32 gives 32 distinct colours. For n = 3: red 159, green 303 mod
        ' 256 = 47, blue 453 mod 256 = 197.
        Return Color.FromArgb(255, (n * 53) Mod 256, (n * 101) Mod 256, (n * 151) Mod 256)
    End Function

    ''' <summary>
    ''' Runs before the class is first used, so Colours1 to Colours32 hold UserColour(1) to
    ''' UserColour(32) before any theory creates a MenuRenderer. Numbers 2, 5, 6, 20, 26 and 31 are
    ''' written, but no palette field reads them.
    ''' </summary>
    Shared Sub New()
        For n = 1 To 32
            Global.Solnovo.My.MySettings.Default("Colours" & n) = UserColour(n)
        Next
    End Sub

    Private Shared Function PaletteOf(skin As Type) As Palette
        ' Matches on the type's simple name, so any skin not named as one of the four fixed
        ' renderers gets the user-colour palette.
        Select Case skin.Name
            Case "clsMenuRenderer"
                Return New Palette With {.Divider = Color.Chartreuse, .Border = Color.Yellow, .Strip = Color.LightYellow,
                    .TopFill = Color.WhiteSmoke, .TopEnd = Color.PaleGoldenrod, .DropFill = Color.WhiteSmoke, .DropEnd = Color.NavajoWhite,
                    .OpenFill = Color.White, .OpenEnd = Color.Khaki, .CheckedFrame = Color.LightYellow, .CheckedFill = Color.Yellow}
            Case "clsMenuRenderer2"
                Return New Palette With {.Divider = Color.Brown, .Border = Color.IndianRed, .Strip = Color.IndianRed,
                    .TopFill = Color.Red, .TopEnd = Color.Firebrick, .DropFill = Color.Red, .DropEnd = Color.Maroon,
                    .OpenFill = Color.OrangeRed, .OpenEnd = Color.Salmon, .CheckedFrame = Color.IndianRed, .CheckedFill = Color.Red}
            Case "clsMenuRenderer3"
                Return New Palette With {.Divider = Color.LightSkyBlue, .Border = Color.WhiteSmoke, .Strip = Color.PowderBlue,
                    .TopFill = Color.WhiteSmoke, .TopEnd = Color.PowderBlue, .DropFill = Color.WhiteSmoke, .DropEnd = Color.LightSkyBlue,
                    .OpenFill = Color.WhiteSmoke, .OpenEnd = Color.LightBlue, .CheckedFrame = Color.LightSkyBlue, .CheckedFill = Color.PowderBlue}
            Case "clsMenuRenderer4"
                Return New Palette With {.Divider = Color.LightGreen, .Border = Color.WhiteSmoke, .Strip = Color.LawnGreen,
                    .TopFill = Color.WhiteSmoke, .TopEnd = Color.LightGreen, .DropFill = Color.WhiteSmoke, .DropEnd = Color.LightGreen,
                    .OpenFill = Color.MediumSeaGreen, .OpenEnd = Color.LightSeaGreen, .CheckedFrame = Color.Chartreuse, .CheckedFill = Color.LawnGreen}
            Case Else
                Dim c As Func(Of Integer, Color) = AddressOf UserColour
                ' Each field takes the setting number MenuRenderer must paint it with. For
                ' example, the menu text is Colours1 and the strip fades from Colours3 to
                ' Colours4.
                Return New Palette With {.Text = c(1), .Strip = c(3), .StripEnd = c(4), .Divider = c(7), .DividerLight = c(8), .Sheet = c(9), .Border = c(10),
                    .CheckedFrame = c(11), .CheckedFill = c(12), .CheckFrame = c(13), .CheckFill = c(14),
                    .Groove = c(15), .GrooveLight = c(16), .Arrow = c(17),
                    .TopFill = c(18), .TopEnd = c(19), .TopRim = c(21), .TopOuterRim = c(22), .TopText = c(23),
                    .DropFill = c(24), .DropEnd = c(25), .DropRim = c(27), .DropText = c(28),
                    .OpenFill = c(29), .OpenEnd = c(30), .OpenRim = c(32)}
        End Select
    End Function

    Public Shared ReadOnly Property Skins As New TheoryData(Of Type) From {
        GetType(clsMenuRenderer), GetType(clsMenuRenderer2), GetType(clsMenuRenderer3), GetType(clsMenuRenderer4), GetType(MenuRenderer)}

    ''' <summary>A shown form whose menu bar's File item drops down Open and a separator, with the skin applied.</summary>
    Private Class Host
        Implements IDisposable
        Public ReadOnly Form As New Form()
        Public ReadOnly Bar As New MenuStrip()
        Public ReadOnly File As New ToolStripMenuItem("File")
        Public ReadOnly Open As New ToolStripMenuItem("Open")
        Public ReadOnly Separator As New ToolStripSeparator()
        Public ReadOnly Renderer As ToolStripRenderer

        Public Sub New(skin As Type)
            Renderer = CType(Activator.CreateInstance(skin), ToolStripRenderer)
            File.DropDownItems.AddRange({Open, Separator})
            Bar.Items.Add(File)
            Bar.Renderer = Renderer
            Form.Controls.Add(Bar)
            Form.Show()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            File.HideDropDown()
            Form.Dispose()
        End Sub
    End Class

    ' .NET's ToolStrip hands a new renderer the strip and then each item; Mono's never does, so
    ' the tests make those two calls as .NET makes them.
    Private Shared Sub Join(renderer As ToolStripRenderer, strip As ToolStrip)
        ' Initialize and InitializeItem are non-public, so they are found by reflection; if either
        ' is absent, GetMethod returns Nothing and Invoke throws. Only the strip's direct items
        ' are passed, not the items of their drop-downs.
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(ToolStripRenderer).GetMethod("Initialize", flags).Invoke(renderer, {strip})
        For Each item As ToolStripItem In strip.Items
            GetType(ToolStripRenderer).GetMethod("InitializeItem", flags).Invoke(renderer, {item})
        Next
    End Sub

    Private Shared Function Paint(size As Size, draw As Action(Of Graphics)) As Bitmap
        Dim bitmap As New Bitmap(size.Width, size.Height)
        Using g = Graphics.FromImage(bitmap)
            g.Clear(Unpainted)
            draw(g)
        End Using
        Return bitmap
    End Function

    Private Shared Sub AssertPixel(expected As Color, bitmap As Bitmap, x As Integer, y As Integer)
        ' Compares ARGB integers because Color equality also compares whether a colour is named,
        ' so Color.White would not equal the same colour built from its components.
        Assert.Equal(expected.ToArgb(), bitmap.GetPixel(x, y).ToArgb())
    End Sub

    ' A gradient's first and last rows lie half a step from its end colours.
    Private Shared Sub AssertNear(expected As Color, bitmap As Bitmap, x As Integer, y As Integer)
        Dim actual = bitmap.GetPixel(x, y)
        ' Alpha is ignored, and red, green and blue may each differ by up to 8. For example, an
        ' expected (255, 250, 205) accepts (248, 255, 200).
        Assert.True(Math.Abs(CInt(expected.R) - actual.R) <= 8 AndAlso Math.Abs(CInt(expected.G) - actual.G) <= 8 AndAlso
                    Math.Abs(CInt(expected.B) - actual.B) <= 8, $"({x}, {y}): expected near {expected}, got {actual}")
    End Sub

    <Theory, MemberData(NameOf(Skins))>
    Public Sub EachSkinPaintsItsMarginDividersAndBorderAndSetsItsTextColour(skin As Type)
        Dim colours = PaletteOf(skin)
        Dim renderer = CType(Activator.CreateInstance(skin), ToolStripRenderer)
        Dim menu As New ToolStripDropDownMenu()
        Dim item As New ToolStripMenuItem("Open")
        menu.Items.Add(item)
        menu.Renderer = renderer
        ' Hands the skin the menu and its item before painting; the text colour checked at the end
        ' is read back from the item, not set by the test.
        Join(renderer, menu)

        ' Only the image margin is drawn, 24 pixels wide and as tall as the menu, but the pixels
        ' below show that this one call must also paint the divider, the sheet and the border.
        Dim bitmap = Paint(menu.Size, Sub(g) renderer.DrawImageMargin(New ToolStripRenderEventArgs(g, menu, New Rectangle(0, 0, 24, menu.Height), Color.Empty)))

        ' The divider is on the margin's right edge at x 24, with its light line at x 25. The
        ' sheet colour is on row 0, and the border is one row down at the top but on column 0 at
        ' the left.
        AssertPixel(colours.Divider, bitmap, 24, 10)
        AssertPixel(colours.DividerLight, bitmap, 25, 10)
        AssertPixel(colours.Sheet, bitmap, 40, 0)
        For Each p In {New Point(0, 10), New Point(40, 1), New Point(menu.Width - 1, 10), New Point(40, menu.Height - 1)}
            AssertPixel(colours.Border, bitmap, p.X, p.Y)
        Next
        Assert.Equal(colours.Text.ToArgb(), item.ForeColor.ToArgb())
    End Sub

    <Theory, MemberData(NameOf(Skins))>
    Public Sub MenuItemBackgroundFollowsTheItemsState(skin As Type)
        Dim colours = PaletteOf(skin)
        Using host As New Host(skin)
            Dim draw = Function(item As ToolStripItem) Paint(item.Size, Sub(g) host.Renderer.DrawMenuItemBackground(New ToolStripItemRenderEventArgs(g, item)))

            ' Disabled: only the base, which paints nothing here.
            host.File.Enabled = False
            host.File.Select()
            Dim disabled = draw(host.File)
            For x = 0 To disabled.Width - 1
                For y = 0 To disabled.Height - 1
                    AssertPixel(Unpainted, disabled, x, y)
                Next
            Next
            host.File.Enabled = True

            ' Selected top-level item: a fill from (3, 2), a rim one pixel outside it and another two pixels outside.
            host.File.Select()
            ' Set to red first, so the check after drawing proves the skin set the text colour
            ' during this draw.
            host.File.ForeColor = Color.Red
            Dim top = draw(host.File)
            ' For an item 40 pixels wide: the centre column is 20, the fill starts at x 3, the rim
            ' is at x 2 and 36, the outer rim is at x 1 and 37, and x 0 and 38 stay untouched. The
            ' gradient is sampled on rows 2 and h - 3.
            Dim w = top.Width, h = top.Height, mid = top.Height \ 2
            AssertNear(colours.TopFill, top, w \ 2, 2)
            AssertNear(colours.TopEnd, top, w \ 2, h - 3)
            ' The fill changes only from top to bottom, so a row is one colour and x 3 must match
            ' the centre.
            Assert.Equal(top.GetPixel(w \ 2, mid), top.GetPixel(3, mid))
            AssertPixel(colours.TopRim, top, 2, mid)
            AssertPixel(colours.TopRim, top, w \ 2, 1)
            AssertPixel(colours.TopRim, top, w - 4, mid)
            AssertPixel(colours.TopOuterRim, top, 1, mid)
            AssertPixel(colours.TopOuterRim, top, w \ 2, 0)
            AssertPixel(colours.TopOuterRim, top, w - 3, mid)
            AssertPixel(Unpainted, top, 0, mid)
            AssertPixel(Unpainted, top, w - 2, mid)
            Assert.Equal(colours.TopText.ToArgb(), host.File.ForeColor.ToArgb())

            ' Selected drop-down item: a fill from x 4 and a single rim.
            host.File.ShowDropDown()
            host.Open.Select()
            host.Open.ForeColor = Color.Red
            Dim drop = draw(host.Open)
            w = drop.Width : h = drop.Height : mid = drop.Height \ 2
            AssertNear(colours.DropFill, drop, w \ 2, 2)
            AssertNear(colours.DropEnd, drop, w \ 2, h - 3)
            Assert.Equal(drop.GetPixel(w \ 2, mid), drop.GetPixel(4, mid))
            AssertPixel(colours.DropRim, drop, 3, mid)
            AssertPixel(colours.DropRim, drop, w \ 2, 1)
            AssertPixel(colours.DropRim, drop, w - 3, mid)
            ' There is no outer rim here: x 2, row 0 and x w - 2 keep the background, unlike the
            ' top-level case.
            AssertPixel(Unpainted, drop, 2, mid)
            AssertPixel(Unpainted, drop, w \ 2, 0)
            AssertPixel(Unpainted, drop, w - 2, mid)
            Assert.Equal(colours.DropText.ToArgb(), host.Open.ForeColor.ToArgb())

            ' Top-level item whose drop-down is open: repainted after the selection branch, its text black.
            host.File.Select()
            host.File.ForeColor = Color.Red
            ' Selecting File while its drop-down is still shown sends it to the open-drop-down
            ' case, not the plain selected case drawn before.
            Assert.True(host.File.Selected AndAlso host.File.DropDown.Visible)
            Dim open = draw(host.File)
            w = open.Width : h = open.Height : mid = open.Height \ 2
            AssertNear(colours.OpenFill, open, w \ 2, 2)
            AssertNear(colours.OpenEnd, open, w \ 2, h - 3)
            AssertPixel(colours.OpenRim, open, 2, mid)
            ' Column 1 is plain white for every skin, MenuRenderer included, not a palette colour.
            AssertPixel(Color.White, open, 1, mid)
            ' The text is black for every skin, even MenuRenderer, whose selected top-level text
            ' is Colours23.
            Assert.Equal(Color.Black.ToArgb(), host.File.ForeColor.ToArgb())
        End Using
    End Sub

    <Theory, MemberData(NameOf(Skins))>
    Public Sub CheckBoxIsAFramedFillWithTheImageAtFiveThree(skin As Type)
        Dim colours = PaletteOf(skin)
        ' Mono hands DrawItemCheck no image where .NET hands its check glyph, so the test hands one.
        Dim image As New Bitmap(2, 2)
        Using g = Graphics.FromImage(image)
            g.Clear(Color.Blue)
        End Using
        Using host As New Host(skin)
            host.File.ShowDropDown()
            ' The unselected pass runs first, then Open is selected; the selection stays for the
            ' rest of the Using block.
            For Each selected In {False, True}
                If selected Then host.Open.Select()
                Assert.Equal(selected, host.Open.Selected)
                ' The image rectangle is 2 by 2 at (5, 3), exactly the image's size, inside a 30
                ' by 25 bitmap.
                Dim box = Paint(New Size(30, 25), Sub(g) host.Renderer.DrawItemCheck(New ToolStripItemImageRenderEventArgs(g, host.Open, image, New Rectangle(5, 3, 2, 2))))
                Dim frame = If(selected, colours.CheckedFrame, colours.CheckFrame)
                Dim fill = If(selected, colours.CheckedFill, colours.CheckFill)
                ' The frame spans (3, 1) to (22, 20), with the fill one pixel inside from (4, 2)
                ' to (21, 19). The image covers only (5, 3) to (6, 4), so (7, 5) must already be
                ' fill.
                AssertPixel(frame, box, 3, 1)
                AssertPixel(frame, box, 22, 20)
                AssertPixel(fill, box, 4, 2)
                AssertPixel(fill, box, 21, 19)
                AssertPixel(Color.Blue, box, 5, 3)
                AssertPixel(Color.Blue, box, 6, 4)
                AssertPixel(fill, box, 7, 5)
                AssertPixel(Unpainted, box, 2, 1)
                AssertPixel(Unpainted, box, 23, 20)
                AssertPixel(Unpainted, box, 22, 21)
            Next
        End Using
    End Sub

    <Theory, MemberData(NameOf(Skins))>
    Public Sub SeparatorIsTwoRowsFromXThirtyTwo(skin As Type)
        Dim colours = PaletteOf(skin)
        Using host As New Host(skin)
            host.File.ShowDropDown()
            Dim width = host.Separator.Width
            ' The bitmap is 5 pixels wider than the separator, so any painting past its width
            ' would show. False asks for a horizontal separator.
            Dim bitmap = Paint(New Size(width + 5, 8), Sub(g) host.Renderer.DrawSeparator(New ToolStripSeparatorRenderEventArgs(g, host.Separator, False)))
            ' Rows 3 and 4, from x 32 to width - 1, hold the dark and light groove lines. Column
            ' 31, column width, and rows 2 and 5 must stay untouched.
            AssertPixel(colours.Groove, bitmap, 32, 3)
            AssertPixel(colours.Groove, bitmap, width - 1, 3)
            AssertPixel(colours.GrooveLight, bitmap, 32, 4)
            AssertPixel(colours.GrooveLight, bitmap, width - 1, 4)
            For Each p In {New Point(31, 3), New Point(31, 4), New Point(32, 2), New Point(32, 5), New Point(width, 3)}
                AssertPixel(Unpainted, bitmap, p.X, p.Y)
            Next
        End Using
    End Sub

    <Theory, MemberData(NameOf(Skins))>
    Public Sub ArrowColourIsSetBeforeTheBaseDrawsIt(skin As Type)
        Dim colours = PaletteOf(skin)
        Using host As New Host(skin)
            Dim args As ToolStripArrowRenderEventArgs = Nothing
            Dim bitmap = Paint(New Size(20, 20), Sub(g)
                                                     ' Red is passed in, so a skin that leaves the colour
                                                     ' alone fails both the ArrowColor check and the
                                                     ' pixel check.
                                                     args = New ToolStripArrowRenderEventArgs(g, host.Open, New Rectangle(0, 0, 20, 20), Color.Red, ArrowDirection.Right)
                                                     host.Renderer.DrawArrow(args)
                                                 End Sub)
            Assert.Equal(colours.Arrow.ToArgb(), args.ArrowColor.ToArgb())
            Dim painted = 0
            For x = 0 To 19
                For y = 0 To 19
                    Dim pixel = bitmap.GetPixel(x, y).ToArgb()
                    ' Every changed pixel must be exactly the arrow colour, and at least one must
                    ' change, so the base must have drawn with the skin's colour.
                    If pixel <> Unpainted.ToArgb() Then
                        Assert.Equal(colours.Arrow.ToArgb(), pixel)
                        painted += 1
                    End If
                Next
            Next
            Assert.True(painted > 0)
        End Using
    End Sub

    <Theory, MemberData(NameOf(Skins))>
    Public Sub StripBackgroundFadesLeftToRight(skin As Type)
        Dim colours = PaletteOf(skin)
        Using host As New Host(skin)
            ' The whole bar is painted. The fade runs horizontally, so it is sampled on the middle
            ' row at the first and last columns, using the loose comparison.
            Dim bitmap = Paint(host.Bar.Size, Sub(g) host.Renderer.DrawToolStripBackground(New ToolStripRenderEventArgs(g, host.Bar, New Rectangle(Point.Empty, host.Bar.Size), Color.Empty)))
            Dim mid = bitmap.Height \ 2
            AssertNear(colours.Strip, bitmap, 0, mid)
            AssertNear(colours.StripEnd, bitmap, bitmap.Width - 1, mid)
        End Using
    End Sub
End Class
