Public Module Module_JK_Tabele

    ''' <summary>
    ''' SELECT Pola FROM Tabele WHERE Warunek [ORDER BY Sortowanie] na połączeniu z Ustal_Connection.
    ''' </summary>
    Public Function Tabela_Select(Pola As String, Tabele As String, Warunek As String, Optional Sortowanie As String = "", Optional Par5 As Boolean = False, Optional Par6 As Integer = 0) As DataTable
        Dim sql As String = "SELECT " & Pola & " FROM " & Tabele & " WHERE " & Warunek
        If Sortowanie <> "" Then sql &= " ORDER BY " & Sortowanie
        Return Tabela_WykonajPolecenie_ExecuteReader(sql, Par5, Par6)
    End Function

    ''' <summary>
    ''' Wykonuje polecenie; Wartosci trafiają do parametrów @p0, @p1, ...
    ''' Zwraca wynik polecenia (pustą tabelę, gdy polecenie nie zwraca wierszy).
    ''' </summary>
    Public Function Tabela_WykonajPolecenie_ExecuteReader(Polecenie As String, Par2 As Boolean, Par3 As Integer, ParamArray Wartosci() As Object) As DataTable
        Using cmd = Polaczenie.CreateCommand()
            cmd.CommandText = Polecenie
            For i As Integer = 0 To Wartosci.Length - 1
                Dim p = cmd.CreateParameter()
                p.ParameterName = "@p" & i
                p.Value = Wartosci(i)
                cmd.Parameters.Add(p)
            Next
            Dim dt As New DataTable
            Using r = cmd.ExecuteReader()
                If r.FieldCount > 0 Then dt.Load(r)
            End Using
            Return dt
        End Using
    End Function

End Module
