' Stand-in for JK_Progress of the maker's library JK_Bibliotekax_4: the small window shown while work goes on.
Public Class JK_Progress
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
        ClientSize = New Drawing.Size(300, 30)
        Text = "Proszę czekać..."
        Controls.Add(New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Dock = DockStyle.Fill})
    End Sub

End Class
