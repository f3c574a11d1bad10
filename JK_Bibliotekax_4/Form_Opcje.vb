''' <summary>
''' Panel ustawień dodatkowych programu (MyApp_Par_Dodatkowe): wybór ustawienia, jego wartość
''' (z listy, gdy ustawienie ją ma) i zapis w rejestrze. Program czyta je przy następnym starcie.
''' </summary>
Public Class Form_Opcje
    Inherits UserControl

    ''' <summary>
    ''' DropDownList limits the name to the listed settings, so the name saved later always matches
    ''' an entry in MyApp_Par_Dodatkowe.
    ''' </summary>
    Public WithEvents ComboBox_Nazwa As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(8, 8), .Width = 384}
    Public WithEvents ComboBox_Wartosc As New ComboBox With {.Location = New Point(8, 40), .Width = 384}
    Public WithEvents Button_Zapisz As New Button With {.Text = "Zapisz", .Location = New Point(236, 72)}
    Public WithEvents Button_Zamknij As New Button With {.Text = "Zamknij", .Location = New Point(317, 72)}

    Public Sub New()
        Size = New Size(400, 104)
        BorderStyle = BorderStyle.FixedSingle
        Controls.AddRange({ComboBox_Nazwa, ComboBox_Wartosc, Button_Zapisz, Button_Zamknij})
    End Sub

    Public Sub Pokaz()
        ComboBox_Nazwa.Items.Clear()
        ' Items are added in list order, so an item's combo index equals its position in
        ' MyApp_Par_Dodatkowe, which the selection handler relies on.
        For Each p As Par_Dodatkowy In MyApp_Par_Dodatkowe
            ComboBox_Nazwa.Items.Add(p.Nazwa)
        Next
        ' Setting the index raises SelectedIndexChanged, which fills in the value box for the
        ' first setting.
        If ComboBox_Nazwa.Items.Count > 0 Then ComboBox_Nazwa.SelectedIndex = 0
        Visible = True
        BringToFront()
    End Sub

    Private Sub ComboBox_Nazwa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Nazwa.SelectedIndexChanged
        Dim p As Par_Dodatkowy = MyApp_Par_Dodatkowe(ComboBox_Nazwa.SelectedIndex)
        ComboBox_Wartosc.Items.Clear()
        If p.Dozwolone IsNot Nothing Then ComboBox_Wartosc.Items.AddRange(p.Dozwolone)
        ' With no allowed values the box accepts free text; otherwise only a listed value can be
        ' chosen.
        ComboBox_Wartosc.DropDownStyle = If(p.Dozwolone Is Nothing, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
        ' Shows the stored value, or the setting's default when nothing is stored yet.
        ComboBox_Wartosc.Text = Rejestr_Odczytaj(p.Nazwa)
    End Sub

    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click
        Rejestr_Zapisz(ComboBox_Nazwa.Text, ComboBox_Wartosc.Text, False)
    End Sub

    Private Sub Button_Zamknij_Click(sender As Object, e As EventArgs) Handles Button_Zamknij.Click
        Visible = False
    End Sub

End Class
