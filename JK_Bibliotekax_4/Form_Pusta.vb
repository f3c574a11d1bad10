''' <summary>
''' Formularz bazowy okien programu: pasek górny z Konfiguracją, pasek dolny i panel ustawień.
''' </summary>
Public Class Form_Pusta
    Inherits Form

    Public WithEvents SS_Gorny As New StatusStrip With {.Dock = DockStyle.Top, .SizingGrip = False}
    Public WithEvents SS_Dolny As New StatusStrip
    Public WithEvents TSMI_Konfiguracja As New ToolStripMenuItem("Konfiguracja")
    Public WithEvents _Form_Opcje As New Form_Opcje With {.Visible = False}

    Public Sub New()
        SS_Gorny.Items.Add(TSMI_Konfiguracja)
        Controls.Add(_Form_Opcje)
        Controls.Add(SS_Gorny)
        Controls.Add(SS_Dolny)
    End Sub

    Private Sub TSMI_Konfiguracja_Click(sender As Object, e As EventArgs) Handles TSMI_Konfiguracja.Click
        _Form_Opcje.Pokaz()
    End Sub

End Class
