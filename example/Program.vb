' Example host: a window whose menu is painted by the skin named on the command line.
Module Program
    Sub Main(args As String())
        Dim recent As New ToolStripMenuItem("Recent")
        recent.DropDownItems.Add("notes.txt")
        Dim file As New ToolStripMenuItem("File")
        file.DropDownItems.AddRange({New ToolStripMenuItem("Open"), New ToolStripSeparator(), New ToolStripMenuItem("Print") With {.Enabled = False}, recent})
        Dim bar As New MenuStrip()
        bar.Items.AddRange({file, New ToolStripMenuItem("Help")})
        Dim form As New Form() With {.Text = "Solnovo menu skins"}
        form.Controls.Add(bar)
        form.MainMenuStrip = bar

        ' The manager's renderer, since under Mono a MenuStrip's drop-downs take no other.
        Select Case If(args.Length > 0, args(0), "")
            Case "clsMenuRenderer2" : ToolStripManager.Renderer = New clsMenuRenderer2()
            Case "clsMenuRenderer3" : ToolStripManager.Renderer = New clsMenuRenderer3()
            Case "clsMenuRenderer4" : ToolStripManager.Renderer = New clsMenuRenderer4()
            Case "MenuRenderer" : ToolStripManager.Renderer = New MenuRenderer()
            Case Else : ToolStripManager.Renderer = New clsMenuRenderer()
        End Select
        Application.Run(form)
    End Sub
End Module
