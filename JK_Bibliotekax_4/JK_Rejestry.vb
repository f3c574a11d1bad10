Imports Microsoft.Win32

''' <summary>
''' Ustawienia programu w rejestrze bieżącego użytkownika, w kluczu Software\JK\(nazwa programu).
''' </summary>
Public Module JK_Rejestry

    Private ReadOnly Klucz As String = "Software\JK\" & Application.ProductName

    ''' <summary>
    ''' Wartość ustawienia; bez zapisanej wartości domyślna z MyApp_Par_Dodatkowe albo "".
    ''' </summary>
    Public Function Rejestr_Odczytaj(Nazwa As String) As String
        Dim p As Par_Dodatkowy = MyApp_Par_Dodatkowe.Find(Function(x) x.Nazwa = Nazwa)
        Return If(Zapisana(Nazwa), If(p Is Nothing, "", p.Domyslna))
    End Function

    ''' <summary>
    ''' Wartość ustawienia; gdy jej nie ma, zapisuje i zwraca Domyslna.
    ''' </summary>
    Public Function Rejestr_Odczytaj_DopiszJakNieMa(Nazwa As String, Domyslna As String) As String
        Dim w As String = Zapisana(Nazwa)
        If w Is Nothing Then w = Domyslna : Rejestr_Zapisz(Nazwa, w, False)
        Return w
    End Function

    Public Sub Rejestr_Zapisz(Nazwa As String, Wartosc As String, Par3 As Boolean)
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(Klucz)
            k.SetValue(Nazwa, Wartosc)
        End Using
    End Sub

    Private Function Zapisana(Nazwa As String) As String
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(Klucz)
            If k Is Nothing Then Return Nothing
            Return k.GetValue(Nazwa)
        End Using
    End Function

End Module
