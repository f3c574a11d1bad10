' Lets the user pick one line of a trade document or a service order and passes that line's ID to
' the attachments form. The type and warehouse combos drive Wczytaj_Dane, which maps the type
' prefix to Typ_dokumentu and loads the matching headers into DGV_Dokument. Selecting a header
' loads its lines into DGV_Pozycje, and OK writes the chosen line's ID to Form_Zalaczniki.
' Typ_dokumentu is shared state: the value -1 switches the header query, the line query and the ID
' format to the service-order tables. The _load flag keeps the combo handlers from querying until
' Load has built both combos and the header grid.
Imports JK_Bibliotekax_4
Imports JK_Bibliotekax_4.Module_JK_Tabele

Public Class Form_Wybor_Dokumentu

    Private Sub Form_Wybor_Dokumentu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load runs again each time the main window shows this dialog anew; what the first Load set up
        ' stays as it is.
        If Not _load Then Exit Sub
        SS_Dolny.Visible = True
        SS_Gorny.Visible = True
        TSMI_Konfiguracja.Visible = False
        Me.Text = "Załączniki - Wybór dokumentu" & " [ver." & My.Application.Info.Version.ToString & "]"

        ComboBox_TypDok.Items.Add("RO - rezerwacje odbiorcyy")
        ComboBox_TypDok.Items.Add("ZD - zamówienia u dostawcy")
        ComboBox_TypDok.Items.Add("FS - faktury sprzedaży")
        ComboBox_TypDok.Items.Add("FZ - faktury zakupu")
        ComboBox_TypDok.Items.Add("PZ - przyjęcia zewnętrzne")
        ComboBox_TypDok.Items.Add("WZ - wydania zewnętrzne")
        ComboBox_TypDok.Items.Add("PW - przyjęcia wewnętrzne")
        ComboBox_TypDok.Items.Add("RW - rozchody wewnętrzne")
        ComboBox_TypDok.Items.Add("MM - przesunięcie międzymagazynowe")
        ComboBox_TypDok.Items.Add("SRS - zlecenia serwisowe")

        ' The stored index is read back, or "0" is written and used when none exists. A saved "3",
        ' for example, selects FZ. The SelectedIndexChanged this raises does nothing, because
        ' _load is still True at this point.
        ComboBox_TypDok.SelectedIndex = JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa("Ostatnio wybrany typ dokumentu", "0")

        ' Only warehouses with Mag_NieAktywny=0 are listed, sorted by symbol. Binding the data
        ' source can also raise SelectedIndexChanged, which _load suppresses until the grid
        ' columns exist.
        ComboBox_Magazyn.DataSource = Tabela_Select("Mag_MagId,Mag_Symbol", "cdn.magazyny", "Mag_NieAktywny=0", "Mag_Symbol", False, 0)
        ComboBox_Magazyn.DisplayMember = "Mag_Symbol"
        ComboBox_Magazyn.ValueMember = "Mag_MagId"

        DGV_Dokument.AutoGenerateColumns = False
        DGV_Dokument.Columns.Clear()
        DGV_Dokument.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The hidden ID column carries the key that DGV_Dokument_SelectionChanged reads to query
        ' the selected document's lines.
        DGV_Dokument.Columns.Add("Dokumenty_ID", "Dokumenty_ID") : DGV_Dokument.Columns("Dokumenty_ID").DataPropertyName = "TrN_TrNID" : DGV_Dokument.Columns("Dokumenty_ID").Visible = False
        DGV_Dokument.Columns.Add("Dokumenty_Nr_Pelny", "Numer") : DGV_Dokument.Columns("Dokumenty_Nr_Pelny").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : DGV_Dokument.Columns("Dokumenty_Nr_Pelny").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Dokument.Columns("Dokumenty_Nr_Pelny").DataPropertyName = "TrN_NumerPelny"
        DGV_Dokument.Columns.Add("Dokumenty_Data_Wyst", "D.Wyst") : DGV_Dokument.Columns("Dokumenty_Data_Wyst").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : DGV_Dokument.Columns("Dokumenty_Data_Wyst").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Dokument.Columns("Dokumenty_Data_Wyst").DataPropertyName = "TrN_DataWys"
        DGV_Dokument.Columns.Add("Dokumenty_Magazyn", "Magazyn") : DGV_Dokument.Columns("Dokumenty_Magazyn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : DGV_Dokument.Columns("Dokumenty_Magazyn").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Dokument.Columns("Dokumenty_Magazyn").DataPropertyName = "Mag_Symbol"
        DGV_Dokument.Columns.Add("Dokumenty_Kontrahent", "Kontrahent") : DGV_Dokument.Columns("Dokumenty_Kontrahent").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : DGV_Dokument.Columns("Dokumenty_Kontrahent").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill : DGV_Dokument.Columns("Dokumenty_Kontrahent").DataPropertyName = "TrN_PodNazwa1"
        DGV_Dokument.Columns.Add("Dokumenty_Miasto", "Miasto") : DGV_Dokument.Columns("Dokumenty_Miasto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : DGV_Dokument.Columns("Dokumenty_Miasto").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Dokument.Columns("Dokumenty_Miasto").DataPropertyName = "TrN_PodMiasto"
        DGV_Dokument.Columns.Add("Dokumenty_Netto", "Netto") : DGV_Dokument.Columns("Dokumenty_Netto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : DGV_Dokument.Columns("Dokumenty_Netto").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Dokument.Columns("Dokumenty_Netto").DataPropertyName = "TrN_RazemNettoWal"
        DGV_Dokument.Columns.Add("Dokumenty_Brutto", "Brutto") : DGV_Dokument.Columns("Dokumenty_Brutto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : DGV_Dokument.Columns("Dokumenty_Brutto").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Dokument.Columns("Dokumenty_Brutto").DataPropertyName = "TrN_RazemBruttoWal"
        DGV_Dokument.Columns.Add("Dokumenty_Waluta", "Wal") : DGV_Dokument.Columns("Dokumenty_Waluta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : DGV_Dokument.Columns("Dokumenty_Waluta").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Dokument.Columns("Dokumenty_Waluta").DataPropertyName = "TrN_Waluta"

        ' The flag is cleared before the first load so that later combo changes reload the grid
        ' and, for the type combo, save the choice.
        _load = False
        Wczytaj_Dane()

        DGV_Dokument.Refresh()


    End Sub

    Private Sub Button_Odswiez_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Odswiez.Click
        Wczytaj_Dane()
    End Sub
    Private Sub Wczytaj_Dane()
        Dim _JK_Progress As New JK_Progress
        module_jk_progres.JK_Progres_Pokaz(Me, _JK_Progress)

        Dim Zapytanie_Zlecenia As String
        Dim Polaczenie_Zlecenia As String
        Dim Wynik_Zlecenia As DataTable

        Dim Zapytanie_Dokumenty As String
        Dim Polaczenie_Dokumenty As String
        Dim Wynik_Dokumenty As DataTable

        ' Mid is 1-based, so this takes the first two characters of the item text. "SRS - zlecenia
        ' serwisowe" gives "SR". If the text matches no branch, Typ_dokumentu keeps its previous
        ' value, which starts at 0.
        Dim Typ_Dokumentu_Tekst As String = Mid(ComboBox_TypDok.Text, 1, 2)
        If Typ_Dokumentu_Tekst = "RO" Then
            Typ_dokumentu = 308
        ElseIf Typ_Dokumentu_Tekst = "ZD" Then
            Typ_dokumentu = 309
        ElseIf Typ_Dokumentu_Tekst = "FS" Then
            Typ_dokumentu = 302
        ElseIf Typ_Dokumentu_Tekst = "FZ" Then
            Typ_dokumentu = 301
        ElseIf Typ_Dokumentu_Tekst = "PZ" Then
            Typ_dokumentu = 307
        ElseIf Typ_Dokumentu_Tekst = "WZ" Then
            Typ_dokumentu = 306
        ElseIf Typ_Dokumentu_Tekst = "PW" Then
            Typ_dokumentu = 303
        ElseIf Typ_Dokumentu_Tekst = "RW" Then
            Typ_dokumentu = 304
        ElseIf Typ_Dokumentu_Tekst = "MM" Then
            Typ_dokumentu = 312
        ElseIf Typ_Dokumentu_Tekst = "SR" Then
            Typ_dokumentu = -1 'srsZlecenie
        End If

        ' Every value other than -1 is used as a trn_TypDokumentu filter on CDN.TraNag. For
        ' example, "FS" becomes 302 and lists only FS headers from the selected warehouse.
        If Typ_dokumentu <> -1 Then
            Zapytanie_Dokumenty = "CDN.TraNag.TrN_TrNID, CDN.TraNag.TrN_NumerPelny, CDN.TraNag.TrN_DataWys, CDN.TraNag.TrN_PodNazwa1, CDN.TraNag.TrN_PodMiasto, CDN.TraNag.TrN_RazemNettoWal, CDN.TraNag.TrN_RazemBruttoWal, CDN.TraNag.TrN_Waluta, CDN.Magazyny.Mag_Symbol"
            Polaczenie_Dokumenty = "CDN.Magazyny INNER JOIN CDN.TraNag ON CDN.Magazyny.Mag_MagId = CDN.TraNag.TrN_MagZrdId"
            ' The warehouse filter uses ComboBox_Magazyn.SelectedValue, which holds Mag_MagId
            ' through ValueMember.
            Wynik_Dokumenty = Tabela_Select(Zapytanie_Dokumenty, Polaczenie_Dokumenty, "trn_TypDokumentu =" & Typ_dokumentu & " and TrN_MagZrdId=" & ComboBox_Magazyn.SelectedValue, "trn_trnid", False, 0)
            DGV_Dokument.DataSource = Wynik_Dokumenty
        Else
            ' Each service-order column is aliased to the TraNag name that the grid columns bind
            ' to, so one column set serves both branches. The sort key "trn_trnid" also resolves
            ' through the alias.
            Zapytanie_Zlecenia = "SrZ_SrZId as TrN_TrNID, SrZ_NumerPelny as TrN_NumerPelny, SrZ_DataDok as TrN_DataWys, SrZ_PodNazwa1 as TrN_PodNazwa1, SrZ_PodMiasto as TrN_PodMiasto, SrZ_WartoscNettoDoFA as TrN_RazemNettoWal, SrZ_WartoscBruttoDoFA as TrN_RazemBruttoWal, SrZ_Waluta as TrN_Waluta, CDN.Magazyny.Mag_Symbol"
            Polaczenie_Zlecenia = "CDN.SrsZlecenia INNER JOIN CDN.Magazyny ON CDN.SrsZlecenia.SrZ_MagId = CDN.Magazyny.Mag_MagId"
            Wynik_Zlecenia = Tabela_Select(Zapytanie_Zlecenia, Polaczenie_Zlecenia, "SrZ_MagId=" & ComboBox_Magazyn.SelectedValue, "trn_trnid", False, 0)
            DGV_Dokument.DataSource = Wynik_Zlecenia
        End If

        ' Any row selected by the new binding is deselected. The SelectionChanged handler then
        ' empties the line grid until the user picks a header.
        DGV_Dokument.ClearSelection()

        module_jk_progres.JK_Progres_Ukryj(_JK_Progress)
    End Sub
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' True until the first Load has finished. Load and both combo handlers test it.
    ''' </summary>
    Private _load As Boolean = True
    ''' <summary>
    ''' Holds either the trn_TypDokumentu value or -1 for service orders. It is set by Wczytaj_Dane
    ''' and read by the line query and by OK, so those always follow the last reload.
    ''' </summary>
    Private Typ_dokumentu As Integer = 0
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        ' The OK button is enabled only while a line is selected, so SelectedRows(0) exists here.
        ' For service orders the ID can come from SrsCzynnosci (Lp "T ...") or SrsCzesci (Lp "U ..."),
        ' so it is handed on as the command line gives it: SRS_T,<id> or SRS_C,<id>.
        Dim Pozycja As DataGridViewRow = DGV_Pozycje.SelectedRows(0)
        ' IIf evaluates all of its arguments, so the Lp test runs for trade lines too, but it adds
        ' a prefix only when Typ_dokumentu is -1. A service line with Lp "U 2" and ID 17 gives
        ' "SRS_C,17". A trade line with ID 17 gives "17".
        My.Forms.Form_Zalaczniki.Form_Wybor_Dokumentu_DokID = IIf(Typ_dokumentu <> -1, "", IIf(Pozycja.Cells("Pozycje_LP").Value.ToString.StartsWith("T"), "SRS_T,", "SRS_C,")) & Pozycja.Cells("Pozycje_ID").Value
        ' Setting DialogResult hands OK back to the caller of the dialog after the ID field has
        ' been filled.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ComboBox_TypDok_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_TypDok.SelectedIndexChanged
        If _load Then Exit Sub
        ' The index is saved before reloading, so the next Load restores this type.
        JK_Rejestry.Rejestr_Zapisz("Ostatnio wybrany typ dokumentu", ComboBox_TypDok.SelectedIndex.ToString, False)
        Wczytaj_Dane()
    End Sub

    Private Sub ComboBox_Magazyn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Magazyn.SelectedIndexChanged
        If _load Then Exit Sub
        Wczytaj_Dane()
    End Sub

    Private Sub DGV_Dokument_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV_Dokument.SelectionChanged
        If DGV_Dokument.SelectedRows.Count > 0 Then
            ' The columns are rebuilt for every selection. Clearing them first stops Columns.Add
            ' from creating a second set with the same names.
            DGV_Pozycje.Columns.Clear()
            DGV_Pozycje.AutoGenerateColumns = False

            Dim Pozycje As DataTable
            If Typ_dokumentu <> -1 Then
                ' Trade-document lines come from cdn.traelem in Lp order. The grid relies on that
                ' table's TrE_TrEID, Lp, code, name, quantity and unit columns.
                Pozycje = Tabela_Select("*", "cdn.traelem", "TrE_TrNId=" & DGV_Dokument.SelectedRows(0).Cells("Dokumenty_ID").Value, "tre_lp", False, 0)
            Else
                Dim _zapytanie As String = ""
                ' Both halves of the UNION ALL must return the same column names and order. The
                ' aliases match the DataPropertyName values set below. Lp becomes text with a
                ' prefix: T for activities, U for parts, as the main window's own query labels them.
                _zapytanie += " select SrY_SrYId as TrE_TrEID, 'T ' + cast(SrY_Lp as nvarchar(max)) as Tre_lp, SrY_TwrKod as Tre_twrkod, SrY_TwrNazwa as tre_twrnazwa, SrY_IloscJM as Tre_iloscjm, SrY_JM as TrE_Jm from CDN.SrsCzynnosci where SrY_SrZId = " & DGV_Dokument.SelectedRows(0).Cells("Dokumenty_ID").Value
                _zapytanie += " union all "
                _zapytanie += " select SrC_SrCId as TrE_TrEID, 'U ' + cast(SrC_Lp as nvarchar(max)) as Tre_lp, SrC_TwrKod as Tre_twrkod, SrC_TwrNazwa as tre_twrnazwa, SrC_IloscJM as Tre_iloscjm, SrC_JM as TrE_Jm from CDN.SrsCzesci where SrC_SrZId = " & DGV_Dokument.SelectedRows(0).Cells("Dokumenty_ID").Value
                ' The UNION query is run directly because Tabela_Select takes a single column list
                ' and source, not two combined selects.
                Pozycje = Tabela_WykonajPolecenie_ExecuteReader(_zapytanie, False, 0)
            End If

            ' Columns are added before the DataSource is set and bind through DataPropertyName.
            DGV_Pozycje.Columns.Add("Pozycje_ID", "Pozycje_ID") : DGV_Pozycje.Columns("Pozycje_ID").DataPropertyName = "TrE_TrEID" : DGV_Pozycje.Columns("Pozycje_ID").Visible = False
            DGV_Pozycje.Columns.Add("Pozycje_LP", "Lp") : DGV_Pozycje.Columns("Pozycje_LP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : DGV_Pozycje.Columns("Pozycje_LP").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Pozycje.Columns("Pozycje_LP").DataPropertyName = "Tre_lp"
            DGV_Pozycje.Columns.Add("Pozycje_Kod", "Kod") : DGV_Pozycje.Columns("Pozycje_Kod").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : DGV_Pozycje.Columns("Pozycje_Kod").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Pozycje.Columns("Pozycje_Kod").DataPropertyName = "Tre_twrkod"
            DGV_Pozycje.Columns.Add("Pozycje_Nazwa", "Nazwa") : DGV_Pozycje.Columns("Pozycje_Nazwa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : DGV_Pozycje.Columns("Pozycje_Nazwa").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill : DGV_Pozycje.Columns("Pozycje_Nazwa").DataPropertyName = "tre_twrnazwa"
            DGV_Pozycje.Columns.Add("Pozycje_Ilosc", "Ilość") : DGV_Pozycje.Columns("Pozycje_Ilosc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : DGV_Pozycje.Columns("Pozycje_Ilosc").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Pozycje.Columns("Pozycje_Ilosc").DataPropertyName = "Tre_iloscjm"
            DGV_Pozycje.Columns.Add("Pozycje_JM", "JM") : DGV_Pozycje.Columns("Pozycje_JM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : DGV_Pozycje.Columns("Pozycje_JM").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells : DGV_Pozycje.Columns("Pozycje_JM").DataPropertyName = "TrE_Jm"
            DGV_Pozycje.DataSource = Pozycje

        Else
            ' With no header selected, the line grid is unbound and its columns are removed,
            ' leaving it without rows.
            DGV_Pozycje.DataSource = Nothing
            DGV_Pozycje.Columns.Clear()
        End If

    End Sub

    Private Sub DGV_Pozycje_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV_Pozycje.SelectionChanged
        ' sender is DGV_Pozycje, and SelectedRows is reached through late binding on the Object.
        ' OK follows whether any line row is selected, which keeps SelectedRows(0) valid in
        ' Button_OK_Click.
        Button_OK.Enabled = sender.SelectedRows.Count > 0
    End Sub

End Class
