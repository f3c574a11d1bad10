Public Module Module_JK_Licencja

    ''' <summary>
    ''' Bez licencji program działa jako wersja demonstracyjna.
    ''' </summary>
    Public _Czy_Wersja_Demo As Boolean = True

    ''' <summary>
    ''' True w wersji demonstracyjnej, po komunikacie, że funkcja jest w niej zamknięta.
    ''' </summary>
    Public Function JK_Czy_Demo() As Boolean
        If _Czy_Wersja_Demo Then JK_Komunikat(, , , "Funkcja niedostępna w wersji demonstracyjnej.")
        Return _Czy_Wersja_Demo
    End Function

End Module
