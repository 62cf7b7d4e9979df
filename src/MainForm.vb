''' <summary>
''' Opens a window whose property grid edits My.Settings directly.
''' </summary>
Public Class MainForm
    Inherits Form

    Public Sub New()
        Text = "Program"
        Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = My.Settings})
    End Sub
End Class
