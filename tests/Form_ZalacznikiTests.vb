Imports JK_Bibliotekax_4

Public Class Form_ZalacznikiTests

    Public Sub New()
        Baza_Przykladowa()
    End Sub

    ''' <summary>
    ''' Returns the attachment values of the configured code that match an extra SQL condition.
    ''' </summary>
    Private Shared Function Zalaczniki(Warunek As String) As String()
        Return Sql("SELECT TrA_Wartosc FROM cdn.TraElemAtr WHERE TrA_Kod = 'ZALACZNIK' AND " & Warunek).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray
    End Function

    <Fact>
    Public Sub Otwiera_pozycje_dokumentu_z_jej_zalacznikiem()
        ' A bare position id and a type-prefixed one must open the same position.
        For Each p In {"1", "FS,1"}
            NaWatku(Sub()
                        Dim f = Okno_Glowne(p)
                        Assert.Equal("Dokument : FS/1/2026      pozycja : [KABEL] - Kabel miedziany 2m", f.Label_Dokument.Text)
                        Assert.Equal("ZALACZNIK", f.Label_Atrybut1.Text)
                        Assert.Equal("/srv/zalaczniki/FS_1_2026_kabel.pdf", f.Label_Atrybut_Wartosc1.Text)
                        Assert.True(f.Button_Atrybut1.Enabled And f.Button_Atrybut_Usun1.Enabled And f.Button_Atrybut_Pokaz1.Enabled)
                        ' Only as many slots are enabled as needed: the single attachment fills
                        ' slot 1 and slot 2 stays off.
                        Assert.False(f.Button_Atrybut2.Enabled)
                    End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Kazdy_zalacznik_pozycji_stoi_w_swoim_polu()
        ' A second attachment on element 1 must appear in the next slot, with its own delete
        ' button.
        Sql("INSERT INTO cdn.TraElemAtr (TrA_TrEId, TrA_DeAId, TrA_Kod, TrA_Wartosc) VALUES (1, 1, 'ZALACZNIK', '/srv/zalaczniki/drugi.pdf')")
        NaWatku(Sub()
                    Dim f = Okno_Glowne("1")
                    Assert.Equal("/srv/zalaczniki/FS_1_2026_kabel.pdf", f.Label_Atrybut_Wartosc1.Text)
                    Assert.Equal("/srv/zalaczniki/drugi.pdf", f.Label_Atrybut_Wartosc2.Text)
                    Assert.True(f.Button_Atrybut_Usun2.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub Otwiera_pozycje_zlecenia_serwisowego()
        NaWatku(Sub()
                    Dim f = Okno_Glowne("SRS_T,1")
                    Assert.Equal("Dokument : SRS/1/2026      pozycja : [NAPRAWA] - Naprawa urządzenia", f.Label_Dokument.Text)
                    Assert.Equal("/srv/zalaczniki/SRS_1_2026_naprawa.pdf", f.Label_Atrybut_Wartosc1.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub Czesc_zlecenia_bez_atrybutu_otwiera_sie_bez_zalacznika_czynnosci_o_tym_samym_id()
        ' The part added here shares its id with a service activity that has an attachment; the
        ' part must not show that attachment.
        Sql("INSERT INTO cdn.SrsCzesci VALUES (1, 1, 2, 'OLEJ', 'Olej silnikowy', 1, 'l')")
        NaWatku(Sub()
                    Dim f = Okno_Glowne("SRS_C,1")
                    Assert.Equal("Dokument : SRS/1/2026      pozycja : [OLEJ] - Olej silnikowy", f.Label_Dokument.Text)
                    Assert.Equal("", f.Label_Atrybut1.Text & f.Label_Atrybut_Wartosc1.Text & f.Label_Atrybut_Wartosc2.Text)
                    Assert.True(f.Button_Atrybut1.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub Pozycja_bez_zalacznika_otwiera_puste_pole_1()
        ' Each of these positions has no attachment, so slot 1 is empty but ready for adding, and
        ' its Tag is False as well.
        For Each p In {"2", "4", "SRS_C,2"}
            NaWatku(Sub()
                        Dim f = Okno_Glowne(p)
                        Assert.Equal("", f.Label_Atrybut1.Text & f.Label_Atrybut_Wartosc1.Text)
                        Assert.True(f.Button_Atrybut1.Enabled)
                        Assert.False(f.Button_Atrybut_Usun1.Enabled Or f.Button_Atrybut_Pokaz1.Enabled Or f.Label_Atrybut1.Tag)
                    End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Dokument_w_buforze_otwiera_sie_gdy_ustawienie_pozwala()
        ' Position 3 lies in a document in the buffer; it opens because Baza_Przykladowa stored
        ' "Tak" for the buffer setting.
        NaWatku(Sub() Assert.Contains("FS/2/2026", Okno_Glowne("3").Label_Dokument.Text))
    End Sub

    <Fact>
    Public Sub Wybierz_Usun_i_Pokaz_zalacznik()
        Dim katalog = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, "jk_explorer_" & Guid.NewGuid.ToString("N"))).FullName
        Dim zapis = IO.Path.Combine(katalog, "wywolanie")
        ' The fake explorer writes its argument count and first argument, e.g. "1:/tmp/.../skan nr
        ' 1.pdf", so the check proves the path with spaces arrives as one argument.
        IO.File.WriteAllText(IO.Path.Combine(katalog, "explorer"), "#!/bin/sh" & vbLf & "echo ""$#:$1"" > " & zapis & vbLf)
        Shell("chmod +x " & IO.Path.Combine(katalog, "explorer"), AppWinStyle.Hide, True)
        Dim sciezka = Environment.GetEnvironmentVariable("PATH")
        ' Prepending the temp folder makes this script the explorer that gets found first.
        Environment.SetEnvironmentVariable("PATH", katalog & ":" & sciezka)
        Plik = IO.Path.Combine(katalog, "skan nr 1.pdf")
        IO.File.WriteAllText(Plik, "%PDF")
        Try
            NaWatku(Sub()
                        Dim f = Okno_Glowne("2")
                        ' With Dialog_Pliku set, the timer types Plik into the open dialog and
                        ' confirms it.
                        Dialog_Pliku = f.OpenFileDialog1
                        f.Button_Atrybut1.PerformClick()
                        Assert.Equal("ZALACZNIK", f.Label_Atrybut1.Text)
                        Assert.Equal(Plik, f.Label_Atrybut_Wartosc1.Text)
                        f.Button_Atrybut_Pokaz1.PerformClick()
                        ' The viewer starts in another process, so the test polls up to 100 times
                        ' 50 ms for its output file.
                        For i = 1 To 100
                            If IO.File.Exists(zapis) Then Exit For
                            Threading.Thread.Sleep(50)
                        Next
                        Assert.Equal("1:" & Plik, IO.File.ReadAllText(zapis).Trim)
                        f.Button_Atrybut_Usun1.PerformClick()
                        Assert.Equal("", f.Label_Atrybut1.Text & f.Label_Atrybut_Wartosc1.Text)
                        Assert.False(f.Button_Atrybut_Usun1.Enabled Or f.Button_Atrybut_Pokaz1.Enabled)
                    End Sub)
        Finally
            Dialog_Pliku = Nothing
            ' Restores PATH and removes the fake explorer even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", sciezka)
            IO.Directory.Delete(katalog, True)
        End Try
    End Sub

    <Fact>
    Public Sub Zapisz_w_wersji_demonstracyjnej_odmawia()
        NaWatku(Sub()
                    Dim f = Okno_Glowne("1")
                    ' Demo mode is on after Baza_Przykladowa, so saving only shows the refusal
                    ' message.
                    f.Button_Atrybut_Usun1.PerformClick()
                    f.Button_Zapisz.PerformClick()
                    Assert.Equal({"Funkcja niedostępna w wersji demonstracyjnej."}, Komunikaty)
                End Sub)
        ' The deleted attachment is still in the database, since nothing was written.
        Assert.Single(Zalaczniki("TrA_TrEId = 1"))
    End Sub

    ' Zapisz, za sprawdzeniem licencji: okno otwarte z wyboru dokumentu, który po zapisie wraca;
    ' wtedy wybiera pozycję z wiersza 1, która ma inny atrybut, więc zawsze się otwiera.
    Private Sub Zapisz(Typ As Integer, Dokument As Integer, Pozycja As Integer, Zmiana As Action(Of Form_Zalaczniki))
        Module_JK_Licencja._Czy_Wersja_Demo = False
        Wybory = 0
        ' Odpowiedz raises Wybory before calling this, so the first chooser (Wybory = 1) picks
        ' Pozycja and the one after saving (Wybory = 2) picks row 1.
        Przy_Wyborze = Sub(w) Wybierz(Typ, Dokument, If(Wybory = 1, Pozycja, 1))(w)
        NaWatku(Sub()
                    Dim f = Okno_Glowne("")
                    Zmiana(f)
                    f.Button_Zapisz.PerformClick()
                    ' Exactly two choosers: the one before the edit and the one after saving.
                    Assert.Equal(2, Wybory)
                End Sub)
    End Sub

    <Fact>
    Public Sub Zapisz_zmienia_dopisuje_i_usuwa_zalacznik_pozycji()
        ' Type index 2, first document, position row 0: the existing attachment of element 1 is
        ' overwritten.
        Zapisz(2, 0, 0, Sub(f) f.Label_Atrybut_Wartosc1.Text = "/srv/zalaczniki/nowy.pdf")
        Assert.Equal({"/srv/zalaczniki/nowy.pdf"}, Zalaczniki("TrA_TrEId = 1"))
        ' Position row 1 has no attachment, so filling slot 1 adds a new row for element 2.
        Zapisz(2, 0, 1, Sub(f)
                            f.Label_Atrybut1.Text = "ZALACZNIK"
                            f.Label_Atrybut_Wartosc1.Text = "/srv/zalaczniki/wtyk.pdf"
                        End Sub)
        Assert.Equal({"/srv/zalaczniki/wtyk.pdf"}, Zalaczniki("TrA_TrEId = 2"))
        Zapisz(2, 0, 0, Sub(f) f.Button_Atrybut_Usun1.PerformClick())
        Assert.Empty(Zalaczniki("TrA_TrEId = 1"))
        ' Counts all rows of the table, of every code, so any save that touched other rows would
        ' change the total.
        Assert.Equal(5, Sql("SELECT * FROM cdn.TraElemAtr").Rows.Count)
        ' Kilka załączników pozycji: każde pole zapisuje swój wiersz, pozostałe zostają.
        Sql("INSERT INTO cdn.TraElemAtr (TrA_TrEId, TrA_DeAId, TrA_Kod, TrA_Wartosc) VALUES (1, 1, 'ZALACZNIK', '/srv/a.pdf'), (1, 1, 'ZALACZNIK', '/srv/b.pdf'), (1, 1, 'ZALACZNIK', '/srv/c.pdf')")
        Dim zostaje As String = ""
        Zapisz(2, 0, 0, Sub(f)
                            f.Button_Atrybut_Usun1.PerformClick()
                            f.Label_Atrybut_Wartosc2.Text = "/srv/zmieniony.pdf"
                            ' Which inserted value lands in which slot isn't fixed, so slot 3's
                            ' value is captured and both sides are compared sorted.
                            zostaje = f.Label_Atrybut_Wartosc3.Text
                        End Sub)
        Assert.Equal({"/srv/zmieniony.pdf", zostaje}.OrderBy(Function(w) w), Zalaczniki("TrA_TrEId = 1").OrderBy(Function(w) w))
    End Sub

    <Fact>
    Public Sub Zapisz_dla_pozycji_zlecenia_serwisowego()
        ' Position row 1 of the service order is the FILTR part; its attachment is stored by
        ' document id and type rather than by element id.
        Zapisz(9, 0, 1, Sub(f)
                            f.Label_Atrybut1.Text = "ZALACZNIK"
                            f.Label_Atrybut_Wartosc1.Text = "/srv/zalaczniki/filtr.pdf"
                        End Sub)
        Assert.Equal({"/srv/zalaczniki/filtr.pdf"}, Zalaczniki("TrA_DokId = 2 AND TrA_DokTyp = 901"))
        Zapisz(9, 0, 0, Sub(f) f.Button_Atrybut_Usun1.PerformClick())
        Assert.Empty(Zalaczniki("TrA_DokTyp = 902"))
    End Sub

    <Fact>
    Public Sub Zapisz_bez_definicji_atrybutu_mowi_brak_atrybutu()
        Rejestr_Zapisz("Kod atrybutu załącznika", "SKAN", False)
        ' Demo mode is switched off so the licence check doesn't stop the save before the
        ' attribute lookup.
        Module_JK_Licencja._Czy_Wersja_Demo = False
        NaWatku(Sub() Okno_Glowne("4").Button_Zapisz.PerformClick())
        Assert.Equal({"Brak atrybutu: SKAN"}, Komunikaty)
    End Sub

    <Fact>
    Public Sub Zamknij_i_zamkniecie_okna_wracaja_do_wyboru_dokumentu()
        Przy_Wyborze = Wybierz(2, 0, 0)
        NaWatku(Sub()
                    Dim f = Okno_Glowne("")
                    f.Button_Zamknij.PerformClick()
                    f.Close()
                    ' Three choosers: the first one, then one after Zamknij and one after closing
                    ' the window.
                    Assert.Equal(3, Wybory)
                    Assert.True(f.Visible)
                End Sub)
    End Sub

    <Fact>
    Public Sub Konfiguracja_pokazuje_i_zapisuje_ustawienia_programu()
        NaWatku(Sub()
                    Dim f = Okno_Glowne("1")
                    f.TSMI_Konfiguracja.PerformClick()
                    Dim o = f._Form_Opcje
                    Assert.True(o.Visible)
                    ' The list holds exactly the settings registered at that point, which is why
                    ' the GUID-named test removes its own.
                    Assert.Equal(3, o.ComboBox_Nazwa.Items.Count)
                    o.ComboBox_Nazwa.SelectedIndex = 2
                    Assert.Equal({"Tak", "Nie"}, o.ComboBox_Wartosc.Items.Cast(Of String))
                    ' Shows "Tak" because Baza_Przykladowa stored it for this setting.
                    Assert.Equal("Tak", o.ComboBox_Wartosc.Text)
                    o.ComboBox_Wartosc.SelectedIndex = 1
                    o.Button_Zapisz.PerformClick()
                End Sub)
        ' Read after the thread ends, proving the save reached the registry rather than only the
        ' window.
        Assert.Equal("Nie", Rejestr_Odczytaj("Pozwolić na obsługę dokumentów w buforze <Tak/Nie>"))
    End Sub

End Class
