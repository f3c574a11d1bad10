Imports System.Data.Common

Public Module Module_JK_Baza

    ''' <summary>
    ''' Połączenie z bazą, na którym działają Module_JK_Tabele.
    ''' </summary>
    Friend Polaczenie As DbConnection

    ''' <summary>
    ''' Otwiera połączenie z bazą wskazaną w ustawieniach (dostawca i connection string).
    ''' Form.Tag = True, gdy się udało; inaczej komunikat z przyczyną i Form.Tag = False.
    ''' </summary>
    Public Sub Ustal_Connection(Form As Form, Bazy As String, Par3 As Boolean)
        Try
            If Polaczenie IsNot Nothing Then Polaczenie.Dispose()
            Polaczenie = DbProviderFactories.GetFactory(Rejestr_Odczytaj_DopiszJakNieMa("Baza - dostawca", "System.Data.SqlClient")).CreateConnection()
            Polaczenie.ConnectionString = Rejestr_Odczytaj_DopiszJakNieMa("Baza - connection string", "Data Source=(local);Initial Catalog=ERP;Integrated Security=True")
            Polaczenie.Open()
            Form.Tag = True
        Catch ex As Exception
            JK_Komunikat(, , , "Brak połączenia z bazą danych:|" & ex.Message)
            Form.Tag = False
        End Try
    End Sub

End Module
