Imports JK_Bibliotekax_4

Public Class Form_Wybor_DokumentuTests

    Public Sub New()
        Baza_Przykladowa()
    End Sub

    Private Shared Function Okno_Wyboru() As Form_Wybor_Dokumentu
        ' My.Forms keeps one default instance per thread, so each NaWatku call gets a new window.
        Dim w = JK_Zalaczniki.My.MyProject.Forms.Form_Wybor_Dokumentu
        w.Show()
        Return w
    End Function

    Private Shared Function Kolumna(Siatka As DataGridView, Nazwa As String) As String()
        ' Reads one grid column as text, in display order.
        Return Siatka.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(Nazwa).Value.ToString).ToArray
    End Function

    <Fact>
    Public Sub Dokumenty_wedlug_typu_i_magazynu_z_odswiezeniem_i_zapamietanym_typem()
        NaWatku(Sub()
                    Dim w = Okno_Wyboru()
                    w.ComboBox_TypDok.SelectedIndex = 2
                    Assert.Equal({"FS/1/2026", "FS/2/2026"}, Kolumna(w.DGV_Dokument, "Dokumenty_Nr_Pelny"))
                    ' Filtering by type and warehouse together: this type shows nothing until the
                    ' warehouse at index 1 is picked.
                    w.ComboBox_TypDok.SelectedIndex = 4
                    Assert.Empty(Kolumna(w.DGV_Dokument, "Dokumenty_Nr_Pelny"))
                    w.ComboBox_Magazyn.SelectedIndex = 1
                    Assert.Equal({"PZ/1/2026"}, Kolumna(w.DGV_Dokument, "Dokumenty_Nr_Pelny"))
                    ' The row is inserted behind the window's back, so it appears only after
                    ' Odswiez reloads the list.
                    Sql("INSERT INTO cdn.TraNag (TrN_TrNID, TrN_TypDokumentu, TrN_NumerPelny, TrN_MagZrdId) VALUES (4, 307, 'PZ/2/2026', 2)")
                    w.Button_Odswiez.PerformClick()
                    Assert.Equal({"PZ/1/2026", "PZ/2/2026"}, Kolumna(w.DGV_Dokument, "Dokumenty_Nr_Pelny"))
                End Sub)
        ' A new thread builds a fresh window, yet it opens on the type chosen last, so the choice
        ' outlives the window.
        NaWatku(Sub() Assert.Equal("PZ - przyjęcia zewnętrzne", Okno_Wyboru().ComboBox_TypDok.Text))
    End Sub

    <Fact>
    Public Sub Pozycje_dokumentu_i_OK_tylko_z_wybrana_pozycja()
        NaWatku(Sub()
                    Dim w = Okno_Wyboru()
                    w.ComboBox_TypDok.SelectedIndex = 2
                    Assert.Empty(Kolumna(w.DGV_Pozycje, "Pozycje_ID"))
                    ' Making a document row current loads its positions; before that the list
                    ' stays empty.
                    w.DGV_Dokument.CurrentCell = w.DGV_Dokument.Rows(0).Cells(1)
                    Assert.Equal({"1", "2"}, Kolumna(w.DGV_Pozycje, "Pozycje_ID"))
                    Assert.Equal({"KABEL", "WTYK"}, Kolumna(w.DGV_Pozycje, "Pozycje_Kod"))
                    w.DGV_Pozycje.CurrentCell = w.DGV_Pozycje.Rows(1).Cells(1)
                    Assert.True(w.Button_OK.Enabled)
                    ' With no position selected, OK is disabled again.
                    w.DGV_Pozycje.ClearSelection()
                    Assert.False(w.Button_OK.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub Zlecenia_serwisowe_z_czynnosciami_i_czesciami()
        NaWatku(Sub()
                    Dim w = Okno_Wyboru()
                    ' Service orders list rows of two kinds together, each with its own LP prefix.
                    w.ComboBox_TypDok.SelectedIndex = 9
                    Assert.Equal({"SRS/1/2026"}, Kolumna(w.DGV_Dokument, "Dokumenty_Nr_Pelny"))
                    w.DGV_Dokument.CurrentCell = w.DGV_Dokument.Rows(0).Cells(1)
                    Assert.Equal({"T 1", "U 1"}, Kolumna(w.DGV_Pozycje, "Pozycje_LP"))
                    Assert.Equal({"NAPRAWA", "FILTR"}, Kolumna(w.DGV_Pozycje, "Pozycje_Kod"))
                End Sub)
    End Sub

    <Fact>
    Public Sub OK_pokazuje_wybrana_pozycje_w_oknie_glownym()
        ' Each case gives type index and position row, then the expected position id and a
        ' fragment of the main window label.
        For Each wybor In {({2, 1}, "2", "[WTYK]"), ({9, 0}, "SRS_T,1", "[NAPRAWA]"), ({9, 1}, "SRS_C,2", "[FILTR]")}
            ' The timer in NaWatku applies this choice once the modal chooser opens from the main
            ' window started without parameters.
            Przy_Wyborze = Wybierz(wybor.Item1(0), 0, wybor.Item1(1))
            NaWatku(Sub()
                        Dim f = Okno_Glowne("")
                        Assert.Equal(wybor.Item2, f.Form_Wybor_Dokumentu_DokID)
                        Assert.Contains(wybor.Item3, f.Label_Dokument.Text)
                        Assert.True(f.Visible)
                    End Sub)
        Next
    End Sub

End Class
