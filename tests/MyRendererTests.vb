''' <summary>
''' Tests MyRenderer by having it paint into one shared 40x40 bitmap and then reading pixels back.
''' Backgrounds are checked for exact colours, and antialiased lines are checked by the highest
''' alpha near a point.
''' </summary>
Public Class MyRendererTests
    Private ReadOnly renderer As New MyRenderer()
    Private ReadOnly item As New ToolStripMenuItem("Item")
    Private ReadOnly bmp As New Bitmap(40, 40)

    ''' <summary>The highest alpha in the 3x3 pixels around (x, y): the lines are antialiased.</summary>
    Private Function Ink(x As Integer, y As Integer) As Integer
        ' x and y must stay within 1 to 38, or GetPixel reads outside the 40-pixel bitmap.
        Return Enumerable.Max(From dx In {-1, 0, 1}, dy In {-1, 0, 1} Select bmp.GetPixel(x + dx, y + dy).A)
    End Function

    <Fact>
    Public Sub PaintsDropDownAndSelectedItemBorderDark()
        Dim menu As New ToolStripDropDownMenu()
        menu.Items.Add(item)
        ' Selection puts the item in its selected state before its background is drawn.
        item.Select()
        Using g = Graphics.FromImage(bmp)
            renderer.DrawToolStripBackground(New ToolStripRenderEventArgs(g, menu))
            Assert.Equal(Color.FromArgb(43, 43, 43).ToArgb(), bmp.GetPixel(30, 30).ToArgb())
            renderer.DrawMenuItemBackground(New ToolStripItemRenderEventArgs(g, item))
        End Using
        Assert.Equal(Color.FromArgb(65, 65, 65).ToArgb(), bmp.GetPixel(item.Width \ 2, 0).ToArgb())
    End Sub

    <Fact>
    Public Sub DrawsRightChevronWhateverTheDirection()
        Using g = Graphics.FromImage(bmp)
            ' The direction passed is Left, yet the points checked below trace a right chevron,
            ' with its tips at (2,6) and (2,34) and its apex at (38,20).
            renderer.DrawArrow(New ToolStripArrowRenderEventArgs(g, item, New Rectangle(0, 0, 40, 40), Color.Red, ArrowDirection.Left))
        End Using
        Assert.All({Ink(2, 6), Ink(20, 13), Ink(38, 20), Ink(2, 34)}, Sub(a) Assert.True(a > 200))
        ' A blank left middle and centre show the chevron is an open stroke, not a filled
        ' triangle.
        Assert.Equal(0, Ink(2, 20) + Ink(20, 20))
    End Sub

    <Fact>
    Public Sub DrawsTickWithoutCheckBox()
        Using g = Graphics.FromImage(bmp)
            renderer.DrawItemCheck(New ToolStripItemImageRenderEventArgs(g, item, New Rectangle(0, 0, 40, 40)))
        End Using
        Assert.All({Ink(4, 20), Ink(15, 34), Ink(36, 6)}, Sub(a) Assert.True(a > 200))
        ' Empty corners and centre show that no check box is drawn around the tick.
        Assert.Equal(0, Ink(1, 1) + Ink(38, 38) + Ink(20, 20))
    End Sub
End Class
