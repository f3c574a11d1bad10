Imports JK_Bibliotekax_4

Public Class BibliotekaTests

    Public Sub New()
        ' xUnit creates a new instance for each test, so every test starts from freshly reloaded
        ' sample data and demo mode.
        Baza_Przykladowa()
    End Sub

    <Fact>
    Public Sub Ustawienie_bez_zapisanej_wartosci_daje_domyslna()
        ' A GUID in the name keeps values stored by earlier runs from answering in place of the
        ' default.
        Dim n = "Test " & Guid.NewGuid.ToString
        MyApp_Par_Dodatkowe.AddNew(n, "A", "", {"A", "B"})
        Try
            Assert.Equal("A", Rejestr_Odczytaj(n))
            ' An unregistered name with no stored value yields "".
            Assert.Equal("", Rejestr_Odczytaj(n & " bez domyślnej"))
            ' The default is written, so the next plain read at the following line already finds
            ' "C".
            Assert.Equal("C", Rejestr_Odczytaj_DopiszJakNieMa(n & " bez domyślnej", "C"))
            Assert.Equal("C", Rejestr_Odczytaj(n & " bez domyślnej"))
            Rejestr_Zapisz(n, "B", False)
            ' A stored value beats the default passed in.
            Assert.Equal("B", Rejestr_Odczytaj_DopiszJakNieMa(n, "A"))
        Finally
            ' Removing the entry in Finally keeps the shared list as other tests expect it, e.g.
            ' the settings panel test counts exactly 3 entries.
            MyApp_Par_Dodatkowe.RemoveAll(Function(p) p.Nazwa = n)
        End Try
    End Sub

    <Fact>
    Public Sub Tabela_Select_z_warunkiem_i_sortowaniem_oraz_polecenie_z_parametrami()
        Dim dt = Tabela_Select("TrN_NumerPelny", "cdn.TraNag", "TrN_TypDokumentu = 302", "TrN_NumerPelny DESC")
        Assert.Equal({"FS/2/2026", "FS/1/2026"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        ' An UPDATE returns no columns, so FieldCount is 0 and the result is an empty table; @p0
        ' and @p1 take 0 and the number in that order.
        Assert.Empty(Sql("UPDATE cdn.TraNag SET TrN_Bufor = @p0 WHERE TrN_NumerPelny = @p1", 0, "FS/2/2026").Rows)
        Assert.Equal(0, CInt(Tabela_Select("TrN_Bufor", "cdn.TraNag", "TrN_TrNID = 2").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Ustal_Connection_bez_bazy_mowi_dlaczego()
        Rejestr_Zapisz("Baza - connection string", "Host=localhost;Port=1;Database=erp;Username=postgres", False)
        Dim f As New Form
        NaWatku(Sub() Ustal_Connection(f, "KB;KP", True))
        Assert.False(f.Tag)
        Assert.StartsWith("Brak połączenia z bazą danych:" & vbCrLf, Komunikaty.Single)
    End Sub

End Class
