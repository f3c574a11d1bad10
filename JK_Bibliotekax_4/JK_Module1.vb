''' <summary>
''' Keeps the list of extra settings that the settings panel and the registry reader look up by
''' name. AddNew removes any entry with the same name before appending, so each name stays unique
''' and a redefined setting moves to the end of the list.
''' </summary>
Public Module JK_Module1

    ''' <summary>
    ''' Dodatkowe ustawienia programu: ich wartości domyślne, opisy i dozwolone wartości.
    ''' </summary>
    Public MyApp_Par_Dodatkowe As New Par_Dodatkowe

    Public Class Par_Dodatkowy
        Public Nazwa As String
        Public Domyslna As String
        Public Opis As String
        Public Dozwolone As String()
    End Class

    Public Class Par_Dodatkowe
        Inherits List(Of Par_Dodatkowy)

        Public Sub AddNew(Nazwa As String, Domyslna As String, Optional Opis As String = "", Optional Dozwolone As String() = Nothing)
            RemoveAll(Function(p) p.Nazwa = Nazwa)
            Add(New Par_Dodatkowy With {.Nazwa = Nazwa, .Domyslna = Domyslna, .Opis = Opis, .Dozwolone = Dozwolone})
        End Sub
    End Class

End Module
