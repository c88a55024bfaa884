''' <summary>Shows MyRenderer on a real menu: a submenu (chevron), a checked item (tick) and Close.</summary>
Module Program
    <STAThread>
    Sub Main()
        ' Under Mono a MenuStrip's own Renderer does not reach its drop-downs; the manager's does.
        ToolStripManager.Renderer = New FalconX4.MyRenderer()
        Dim form As New Form()
        Dim menu As New ToolStripMenuItem("Menu")
        Dim more As New ToolStripMenuItem("More")
        more.DropDownItems.Add("Inner item")
        menu.DropDownItems.Add(more)
        menu.DropDownItems.Add(New ToolStripMenuItem("Checked") With {.Checked = True})
        menu.DropDownItems.Add("Close", Nothing, Sub() form.Close())
        Dim strip As New MenuStrip()
        strip.Items.Add(menu)
        form.Controls.Add(strip)
        Application.Run(form)
    End Sub
End Module
