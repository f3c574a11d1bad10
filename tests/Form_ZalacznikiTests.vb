Imports JK_Bibliotekax_4

Public Class Form_ZalacznikiTests

    Public Sub New()
        Baza_Przykladowa()
    End Sub

    Private Shared Function Zalaczniki(Warunek As String) As String()
        Return Sql("SELECT TrA_Wartosc FROM cdn.TraElemAtr WHERE TrA_Kod = 'ZALACZNIK' AND " & Warunek).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray
    End Function

    <Fact>
    Public Sub Otwiera_pozycje_dokumentu_z_jej_zalacznikiem()
        NaWatku(Sub()
                    Dim f = Okno_Glowne("1")
                    Assert.Equal("Dokument : FS/1/2026      pozycja : [KABEL] - Kabel miedziany 2m", f.Label_Dokument.Text)
                    Assert.Equal("ZALACZNIK", f.Label_Atrybut1.Text)
                    Assert.Equal("/srv/zalaczniki/FS_1_2026_kabel.pdf", f.Label_Atrybut_Wartosc1.Text)
                    Assert.True(f.Button_Atrybut1.Enabled And f.Button_Atrybut_Usun1.Enabled And f.Button_Atrybut_Pokaz1.Enabled)
                    Assert.False(f.Button_Atrybut2.Enabled)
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
    Public Sub Pozycja_bez_zalacznika_otwiera_puste_pole_1()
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
        NaWatku(Sub() Assert.Contains("FS/2/2026", Okno_Glowne("3").Label_Dokument.Text))
    End Sub

    <Fact>
    Public Sub Wybierz_Usun_i_Pokaz_zalacznik()
        Dim katalog = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, "jk_cmd_" & Guid.NewGuid.ToString("N"))).FullName
        Dim zapis = IO.Path.Combine(katalog, "wywolanie")
        IO.File.WriteAllText(IO.Path.Combine(katalog, "cmd"), "#!/bin/sh" & vbLf & "echo ""$@"" > " & zapis & vbLf)
        Shell("chmod +x " & IO.Path.Combine(katalog, "cmd"), AppWinStyle.Hide, True)
        Dim sciezka = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", katalog & ":" & sciezka)
        Plik = IO.Path.Combine(katalog, "skan.pdf")
        IO.File.WriteAllText(Plik, "%PDF")
        Try
            NaWatku(Sub()
                        Dim f = Okno_Glowne("2")
                        Dialog_Pliku = f.OpenFileDialog1
                        f.Button_Atrybut1.PerformClick()
                        Assert.Equal("ZALACZNIK", f.Label_Atrybut1.Text)
                        Assert.Equal(Plik, f.Label_Atrybut_Wartosc1.Text)
                        f.Button_Atrybut_Pokaz1.PerformClick()
                        For i = 1 To 100
                            If IO.File.Exists(zapis) Then Exit For
                            Threading.Thread.Sleep(50)
                        Next
                        Assert.Equal("/C " & Plik, IO.File.ReadAllText(zapis).Trim)
                        f.Button_Atrybut_Usun1.PerformClick()
                        Assert.Equal("", f.Label_Atrybut1.Text & f.Label_Atrybut_Wartosc1.Text)
                        Assert.False(f.Button_Atrybut_Usun1.Enabled Or f.Button_Atrybut_Pokaz1.Enabled)
                    End Sub)
        Finally
            Dialog_Pliku = Nothing
            Environment.SetEnvironmentVariable("PATH", sciezka)
        End Try
    End Sub

End Class
