''' <summary>
''' Draws tool strip menus with the MyColorTable palette and replaces the submenu arrow and check
''' mark with black antialiased strokes, each joining three points inside a shrunken framework
''' rectangle.
''' </summary>
Public Class MyRenderer
    Inherits ToolStripProfessionalRenderer

    Public Sub New()
        MyBase.New(New MyColorTable())
    End Sub

    Protected Overrides Sub OnRenderArrow(e As ToolStripArrowRenderEventArgs)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim arrowRect = e.ArrowRectangle
        ' This trims 2 px per side horizontally and 6 vertically: a 10x20 rectangle at (0,0)
        ' becomes 6x8 at (2,6), giving the points (2,6), (8,10) and (2,14).
        arrowRect.Inflate(-2, -6)
        e.Graphics.DrawLines(Pens.Black, New Point() {
                             New Point(arrowRect.Left, arrowRect.Top),
                             New Point(arrowRect.Right, CInt(arrowRect.Top + arrowRect.Height / 2)),
                             New Point(arrowRect.Left, arrowRect.Top + arrowRect.Height)})
    End Sub

    Protected Overrides Sub OnRenderItemCheck(e As ToolStripItemImageRenderEventArgs)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim checkRect = e.ImageRectangle
        checkRect.Inflate(-4, -6)
        ' The stroke runs from the left midpoint to the bottom a third of the way across, then to
        ' the top-right corner.
        e.Graphics.DrawLines(Pens.Black, New Point() {
                             New Point(checkRect.Left, CInt(checkRect.Bottom - checkRect.Height / 2)),
                             New Point(CInt(checkRect.Left + checkRect.Width / 3), checkRect.Bottom),
                             New Point(checkRect.Right, checkRect.Top)})
    End Sub
End Class
