''' <summary>
''' Małe okno "proszę czekać" pokazywane nad oknem, które wczytuje dane.
''' </summary>
Public Class JK_Progress
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ControlBox = False
        ShowInTaskbar = False
        ' Manual placement is needed, or Windows ignores the Location that JK_Progres_Pokaz
        ' computes.
        StartPosition = FormStartPosition.Manual
        ClientSize = New Size(260, 50)
        Text = "Proszę czekać"
        Controls.Add(New Label With {.Text = "Wczytuję dane...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
    End Sub

End Class

Public Module module_jk_progres

    Public Sub JK_Progres_Pokaz(Wlasciciel As Form, Progress As JK_Progress)
        ' Centres the window over its owner using integer division, e.g. owner Left 100 and Width
        ' 800 with a window 300 wide gives 100 + 250 = 350.
        Progress.Location = New Point(Wlasciciel.Left + (Wlasciciel.Width - Progress.Width) \ 2, Wlasciciel.Top + (Wlasciciel.Height - Progress.Height) \ 2)
        Progress.Show(Wlasciciel)
        ' Paints the label at once, before the caller carries on with its work.
        Progress.Refresh()
    End Sub

    Public Sub JK_Progres_Ukryj(Progress As JK_Progress)
        ' Dispose closes the window for good, so each use needs a new JK_Progress.
        Progress.Dispose()
    End Sub

End Module
