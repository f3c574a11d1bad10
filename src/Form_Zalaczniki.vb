Imports JK_Bibliotekax_4.JK_Funkcje_Graficzne
Imports JK_Bibliotekax_4.Module_JK_Baza
Imports JK_Bibliotekax_4.Module_JK_Licencja
Imports JK_Bibliotekax_4.Module_Komunikat
Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.JK_Rejestry
Imports JK_Bibliotekax_4.JK_Module1
Imports JK_Bibliotekax_4.JK_Struktury
''' <summary>
''' Lets the user attach up to five file paths to one document line, stored as rows of one attribute
''' in CDN.TraElemAtr. The attribute code and the default file extension are read from registry
''' settings in Load. The document line comes from the command-line arguments or, when there are
''' none, from the document chooser form. Wywolaj_Dokument fills five label/button slots from the
''' database; browse and clear buttons only edit the labels. Button_Zapisz turns each slot into an
''' UPDATE, DELETE or INSERT. After a save or close, the command-line mode ends the process, while
''' chooser mode loops back to the chooser.
''' </summary>
Public Class Form_Zalaczniki

    ''' <summary>
    ''' True when the program was started with command-line arguments; Load sets it to False for
    ''' blank arguments, which switches save, close and FormClosing from ending the process to
    ''' reopening the chooser.
    ''' </summary>
    Private _czy_sa_param As Boolean = True
    ''' <summary>
    ''' Copied into Parameters when the chooser returns OK, so it must follow the same
    ''' comma-separated format.
    ''' </summary>
    Public Form_Wybor_Dokumentu_DokID As String = ""
    ''' <summary>
    ''' Comma-separated selector: a first token of "SRS_C" or "SRS_T" means the id is the second
    ''' token, and anything else means the id is the last token. For example, "SRS_C,15" targets id
    ''' 15 with document type 901, and "X,7,42" targets TrA_TrEId 42.
    ''' </summary>
    Public Parameters As String
    ''' <summary>
    ''' Attribute code read in Load; a slot counts as this attachment only when its code label
    ''' equals this value.
    ''' </summary>
    Public Kod_Atrybutu As String
    ''' <summary>
    ''' Clears the slot but keeps Label_Atrybut1.Tag, so a slot loaded from the database still
    ''' carries True and the next save deletes its row instead of ignoring it.
    ''' </summary>
    Private Sub Button_Atrybut_Usun1_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Usun1.Click
        Label_Atrybut1.Text = ""
        Label_Atrybut_Wartosc1.Text = ""
        ' Both buttons follow the code label, so once it is blank the remove and show buttons turn
        ' off.
        Button_Atrybut_Usun1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu
    End Sub

    Private Sub Button_Atrybut_Usun2_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Usun2.Click
        Label_Atrybut2.Text = ""
        Label_Atrybut_Wartosc2.Text = ""
        Button_Atrybut_Usun2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu
    End Sub

    Private Sub Button_Atrybut_Usun3_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Usun3.Click
        Label_Atrybut3.Text = ""
        Label_Atrybut_Wartosc3.Text = ""
        Button_Atrybut_Usun3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu
    End Sub

    Private Sub Button_Atrybut_Usun4_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Usun4.Click
        Label_Atrybut4.Text = ""
        Label_Atrybut_Wartosc4.Text = ""
        Button_Atrybut_Usun4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu
    End Sub

    Private Sub Button_Atrybut_Usun5_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Usun5.Click
        Label_Atrybut5.Text = ""
        Label_Atrybut_Wartosc5.Text = ""
        Button_Atrybut_Usun5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu
    End Sub

    ''' <summary>
    ''' Same browse logic as slot 1, applied to slot 2.
    ''' </summary>
    Private Sub Button_Atrybut2_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut2.Click
        ' Resetting the name stops the dialog from opening on the previous slot's file.
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label_Atrybut2.Text = Kod_Atrybutu
            Label_Atrybut_Wartosc2.Text = OpenFileDialog1.FileName
        Else
            Label_Atrybut2.Text = ""
            Label_Atrybut_Wartosc2.Text = ""
        End If

        Button_Atrybut_Usun2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu
    End Sub

    ''' <summary>
    ''' Choosing a file writes Kod_Atrybutu into the code label, which marks a new slot for INSERT
    ''' on save; Tag is left unchanged, so a loaded slot gets an UPDATE instead.
    ''' </summary>
    Private Sub Button_Atrybut1_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut1.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label_Atrybut1.Text = Kod_Atrybutu
            Label_Atrybut_Wartosc1.Text = OpenFileDialog1.FileName
        Else
            Label_Atrybut1.Text = ""
            Label_Atrybut_Wartosc1.Text = ""
        End If

        Button_Atrybut_Usun1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu
    End Sub

    Private Sub Button_Atrybut3_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut3.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label_Atrybut3.Text = Kod_Atrybutu
            Label_Atrybut_Wartosc3.Text = OpenFileDialog1.FileName
        Else
            Label_Atrybut3.Text = ""
            Label_Atrybut_Wartosc3.Text = ""
        End If

        Button_Atrybut_Usun3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu
    End Sub

    Private Sub Button_Atrybut4_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut4.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label_Atrybut4.Text = Kod_Atrybutu
            Label_Atrybut_Wartosc4.Text = OpenFileDialog1.FileName
        Else
            Label_Atrybut4.Text = ""
            Label_Atrybut_Wartosc4.Text = ""
        End If

        Button_Atrybut_Usun4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu
    End Sub

    Private Sub Button_Atrybut5_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut5.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label_Atrybut5.Text = Kod_Atrybutu
            Label_Atrybut_Wartosc5.Text = OpenFileDialog1.FileName
        Else
            Label_Atrybut5.Text = ""
            Label_Atrybut_Wartosc5.Text = ""
        End If

        Button_Atrybut_Usun5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu
        Button_Atrybut_Pokaz5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu

    End Sub

    ''' <summary>
    ''' Writes all five slots back to CDN.TraElemAtr and then either ends the process or reloads a
    ''' document, depending on _czy_sa_param.
    ''' </summary>
    Private Sub Button_Zapisz_Click(sender As System.Object, e As System.EventArgs) Handles Button_Zapisz.Click
        ' Demo mode leaves without writing anything.
        If JK_Czy_Demo() Then Exit Sub
        Dim dt As DataTable
        ' The attribute id (DeA_DeAId) is looked up by code; if no row exists, nothing is saved
        ' and only a message is shown.
        dt = Tabela_Select("DeA_DeAId", "cdn.DefAtrybuty", "DeA_Kod='" & Kod_Atrybutu.Replace("'", "''") & "'")
        If dt.Rows.Count > 0 Then

            Dim DeAId As Integer = dt.Rows(0).Item("DeA_DeAId")
            Dim select_SQL As String = ""
            ' Builds the WHERE part that targets existing rows: service lines are matched by
            ' TrA_DokId plus type 901 or 902, and other lines by TrA_TrEId. For example, "SRS_T,8"
            ' gives "TrA_DokId = 8 and TrA_DeAId = n and TrA_DokTyp = 902".
            Select Case Parameters.Split(",")(0)
                Case "SRS_C"
                    select_SQL = "TrA_DokId = " & CInt(Parameters.Split(",")(1)) & " and TrA_DeAId = " & DeAId & " and TrA_DokTyp = 901 "
                Case "SRS_T"
                    select_SQL = "TrA_DokId = " & CInt(Parameters.Split(",")(1)) & " and TrA_DeAId = " & DeAId & " and TrA_DokTyp = 902 "
                Case Else
                    select_SQL = "TrA_TrEId = " & CInt(Parameters.Split(",").Last) & " and TrA_DeAId = " & DeAId
            End Select

            Dim sql As String = ""
            ' The two arrays pair slot n's code label with its value label, so index n refers to
            ' the same slot in both.
            Dim Atrybuty() As Label = {Label_Atrybut1, Label_Atrybut2, Label_Atrybut3, Label_Atrybut4, Label_Atrybut5}
            Dim Wartosci() As Label = {Label_Atrybut_Wartosc1, Label_Atrybut_Wartosc2, Label_Atrybut_Wartosc3, Label_Atrybut_Wartosc4, Label_Atrybut_Wartosc5}
            For n As Integer = 0 To 4
                ' Tag True means the slot was loaded from a row with this attribute code, and the
                ' value label's Tag holds that row's TrA_TrAId.
                If CType(Atrybuty(n).Tag, Boolean) Then
                    If Not Wartosci(n).Text.Trim = "" Then
                        ' A loaded slot that still has a value is updated in place and matched by
                        ' its TrA_TrAId, passed as @p0.
                        sql = "UPDATE CDN.TraElemAtr SET TrA_Wartosc = N'" & Wartosci(n).Text.Trim.Replace("'", "''") & "' WHERE " & select_SQL & " and TrA_TrAId = @p0"
                        Tabela_WykonajPolecenie_ExecuteReader(sql, False, 0, Wartosci(n).Tag)
                    Else
                        ' A loaded slot that was emptied goes to the helper with Tag True, which
                        ' deletes its row.
                        Usun_Lub_Dopisz_Zalacznik(DeAId, Atrybuty(n), Wartosci(n))
                    End If
                ElseIf (Not Wartosci(n).Text.Trim = "") And Atrybuty(n).Text = Kod_Atrybutu Then
                    Usun_Lub_Dopisz_Zalacznik(DeAId, Atrybuty(n), Wartosci(n))
                End If
            Next

            ' In command-line mode, End stops the process right after saving; otherwise the form
            ' reloads for the next document from the chooser.
            If _czy_sa_param Then
                End
            Else
                Wywolaj_Dokument()
            End If
        Else
            JK_Komunikat(, , , "Brak atrybutu: " & Kod_Atrybutu)
        End If
    End Sub

    ''' <summary>
    ''' Closing follows the same rule as saving, but without writing anything.
    ''' </summary>
    Private Sub Button_Zamknij_Click(sender As System.Object, e As System.EventArgs) Handles Button_Zamknij.Click
        If _czy_sa_param Then
            End
        Else
            Wywolaj_Dokument()
        End If
    End Sub
    ''' <summary>
    ''' Resolves the current document line, checks it, and resets then refills the five slots. It
    ''' runs from Load, after a save, and on every close attempt in chooser mode.
    ''' </summary>
    Private Sub Wywolaj_Dokument()
        ' In chooser mode the form hides while the chooser is shown modally; any result other than
        ' OK ends the process, so the loop stops only there.
        If Not _czy_sa_param Then
            Me.Hide()
            ' Okno wyboru zamknięte bez OK ma dać Cancel, a nie wynik poprzedniego wyboru.
            Form_Wybor_Dokumentu.DialogResult = Windows.Forms.DialogResult.None
            If Form_Wybor_Dokumentu.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                End
            Else
                ' The selection replaces Parameters before anything below parses it.
                Parameters = Form_Wybor_Dokumentu_DokID
            End If
            Me.Show()
        End If
        Dim dt_da As DataTable
        Dim selectsql As String = ""
        Dim tablesql As String = ""
        Dim wheresql As String = ""
        ' Service orders join the order header to a union of activities (SrsCzynnosci, Lp prefixed
        ' "T ") and parts (SrsCzesci, Lp prefixed "U "). Attribute rows are left-joined on
        ' TrA_DokId with type 901 for SRS_C and 902 for SRS_T.
        Select Case Parameters.Split(",")(0)
            Case "SRS_C", "SRS_T"
                selectsql = "TrA_Kod,CDN.SrsZlecenia.SrZ_Bufor AS Bufor, CDN.SrsZlecenia.SrZ_NumerPelny AS NumerPelny, elem.Tre_twrkod AS TwrKod, elem.tre_twrnazwa AS TwrNazwa,  CDN.TraElemAtr.TrA_Wartosc AS Atr_Wartosc, CDN.TraElemAtr.TrA_Kod AS Atr_Kod, CDN.TraElemAtr.TrA_TrAId "
                tablesql = " CDN.SrsZlecenia INNER JOIN "
                tablesql = tablesql & " (SELECT     SrY_SrYId AS TrE_TrEID, 'T ' + CAST(SrY_Lp AS nvarchar(MAX)) AS Tre_lp, SrY_TwrKod AS Tre_twrkod, SrY_TwrNazwa AS tre_twrnazwa, " &
                " SrY_IloscJM AS Tre_iloscjm, SrY_JM AS TrE_Jm, SrY_SrZId AS SrZId FROM CDN.SrsCzynnosci "
                tablesql = tablesql & " UNION ALL "
                tablesql = tablesql & " SELECT     SrC_SrCId AS TrE_TrEID, 'U ' + CAST(SrC_Lp AS nvarchar(MAX)) AS Tre_lp, SrC_TwrKod AS Tre_twrkod, SrC_TwrNazwa AS tre_twrnazwa, " &
                "SrC_IloscJM AS Tre_iloscjm, SrC_JM AS TrE_Jm, SrC_SrZId AS SrZId FROM CDN.SrsCzesci) "
                ' The LEFT OUTER JOIN keeps the line even when it has no attribute rows, so the
                ' document is still found and shown with empty slots.
                tablesql = tablesql & " AS elem ON CDN.SrsZlecenia.SrZ_SrZId = elem.SrZId" &
                              " LEFT OUTER JOIN CDN.TraElemAtr ON elem.TrE_TrEID = CDN.TraElemAtr.TrA_DokId AND CDN.TraElemAtr.TrA_DokTyp = " & If(Parameters.Split(",")(0) = "SRS_C", 901, 902)
                ' The prefix filter keeps rows from only one source table: "U %" (parts) for SRS_C
                ' and "T %" (activities) for SRS_T. For example, "SRS_C,15" keeps parts row 15
                ' only.
                wheresql = "(elem.Tre_lp LIKE '" & If(Parameters.Split(",")(0) = "SRS_C", "U", "T") & " %')  and ( TrE_TrEID = " & CInt(Parameters.Split(",")(1)) & ") "
                dt_da = Tabela_Select(selectsql, tablesql, wheresql)
            Case Else
                selectsql = "TrA_Kod,CDN.TraNag.TrN_Bufor AS Bufor, CDN.TraNag.TrN_NumerPelny AS NumerPelny, CDN.TraElem.TrE_TwrKod AS TwrKod, CDN.TraElem.TrE_TwrNazwa AS TwrNazwa, " &
                         " CDN.TraElemAtr.TrA_Kod AS Atr_Kod, CDN.TraElemAtr.TrA_Wartosc AS Atr_Wartosc, CDN.TraElem.TrE_TrEID, CDN.TraElemAtr.TrA_TrAId"
                tablesql = "CDN.TraElem INNER JOIN CDN.TraNag ON CDN.TraElem.TrE_TrNId = CDN.TraNag.TrN_TrNID LEFT OUTER JOIN CDN.TraElemAtr ON CDN.TraElem.TrE_TrEID = CDN.TraElemAtr.TrA_TrEId"
                wheresql = " (CDN.TraElem.TrE_TrEID = " & CInt(Parameters.Split(",").Last) & ")"
                dt_da = Tabela_Select(selectsql, tablesql, wheresql)
        End Select

        ' With no row, the line does not exist for these parameters and the process ends.
        If dt_da.Rows.Count <= 0 Then
            JK_Komunikat(, , , "Nie znalazłem dokumentu,|kończę pracę!")
            End
        End If

        ' Buffered documents are allowed only when the setting reads "TAK" after trimming and
        ' upper-casing; its default "Tak" passes this check.
        If Rejestr_Odczytaj("Pozwolić na obsługę dokumentów w buforze <Tak/Nie>").ToString.Trim.ToUpper <> "TAK" Then
            ' Any non-zero Bufor value on the first row stops the process with a message.
            If dt_da.Rows(0).Item("Bufor") <> 0 Then
                JK_Komunikat(, , , "Dokument :" & dt_da.Rows(0).Item("NumerPelny") & "|jest w buforze albo jest anulowany,|kończę pracę!")
                End
            End If
        End If
        Label_Dokument.Text = "Dokument : " & dt_da.Rows(0).Item("NumerPelny") & "      pozycja : [" & Trim(dt_da.Rows(0).Item("TwrKod")) & "] - " & Trim(dt_da.Rows(0).Item("TwrNazwa"))

        ' Only attribute rows with this code are kept. Rows for other attribute codes, and null
        ' codes from a line without attributes, are dropped.
        If dt_da.Select("(TrA_Kod = '" & Kod_Atrybutu.Replace("'", "''") & "')").Length > 0 Then
            dt_da = dt_da.Select("(TrA_Kod = '" & Kod_Atrybutu.Replace("'", "''") & "')").CopyToDataTable
        Else
            ' Clone copies only the columns, so the added row is the table's only row.
            dt_da = dt_da.Clone
            ' Pozycja bez załącznika: jeden pusty wiersz, żeby pole 1 otworzyło się puste.
            Dim pusty As DataRow = dt_da.NewRow : pusty("Atr_Kod") = "" : pusty("Atr_Wartosc") = "" : dt_da.Rows.Add(pusty)
        End If

        ' All five slots are reset first; without this, a second pass for another document would
        ' leave the previous document's values and Tags, and the next save would act on them.
        Label_Atrybut1.Text = ""
        Label_Atrybut_Wartosc1.Text = ""
        Button_Atrybut1.Enabled = False
        Button_Atrybut_Usun1.Enabled = False
        Button_Atrybut_Pokaz1.Enabled = False
        Label_Atrybut1.Tag = False
        Label_Atrybut_Wartosc1.Enabled = False
        Label_Atrybut1.Enabled = False

        Label_Atrybut2.Text = ""
        Label_Atrybut_Wartosc2.Text = ""
        Button_Atrybut2.Enabled = False
        Button_Atrybut_Usun2.Enabled = False
        Button_Atrybut_Pokaz2.Enabled = False
        Label_Atrybut2.Tag = False
        Label_Atrybut_Wartosc2.Enabled = False
        Label_Atrybut2.Enabled = False

        Label_Atrybut3.Text = ""
        Label_Atrybut_Wartosc3.Text = ""
        Button_Atrybut3.Enabled = False
        Button_Atrybut_Usun3.Enabled = False
        Button_Atrybut_Pokaz3.Enabled = False
        Label_Atrybut3.Tag = False
        Label_Atrybut_Wartosc3.Enabled = False
        Label_Atrybut3.Enabled = False

        Label_Atrybut4.Text = ""
        Label_Atrybut_Wartosc4.Text = ""
        Button_Atrybut4.Enabled = False
        Button_Atrybut_Usun4.Enabled = False
        Button_Atrybut_Pokaz4.Enabled = False
        Label_Atrybut4.Tag = False
        Label_Atrybut_Wartosc4.Enabled = False
        Label_Atrybut4.Enabled = False

        Label_Atrybut5.Text = ""
        Label_Atrybut_Wartosc5.Text = ""
        Button_Atrybut5.Enabled = False
        Button_Atrybut_Usun5.Enabled = False
        Button_Atrybut_Pokaz5.Enabled = False
        Label_Atrybut5.Tag = False
        Label_Atrybut_Wartosc5.Enabled = False
        Label_Atrybut5.Enabled = False


        Dim i As Integer = 0
        ' The bound comes from JK_MIN of the last row index and 5. An index with no matching Case
        ' changes nothing, so at most five rows fill slots.
        For i = 0 To JK_MIN(dt_da.Rows.Count - 1, 5)
            Select Case i
                Case 0
                    Label_Atrybut1.Text = dt_da.Rows(i).Item("Atr_Kod")
                    Label_Atrybut_Wartosc1.Text = dt_da.Rows(i).Item("Atr_Wartosc")
                    ' Holds the row's TrA_TrAId, which UPDATE and DELETE use; for the blank row
                    ' this is the row's unset value.
                    Label_Atrybut_Wartosc1.Tag = dt_da.Rows(i).Item("TrA_TrAId")
                    ' Browsing is allowed for this attribute's slot and for a blank one; remove
                    ' and show are allowed only when a file of this attribute is present.
                    Button_Atrybut1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu Or Label_Atrybut1.Text = ""
                    Button_Atrybut_Usun1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu
                    Button_Atrybut_Pokaz1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu
                    ' True only for a row read with this code, which makes save choose UPDATE or
                    ' DELETE instead of INSERT; the blank row gets False.
                    Label_Atrybut1.Tag = Label_Atrybut1.Text = Kod_Atrybutu
                    Label_Atrybut_Wartosc1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu Or Label_Atrybut1.Text = ""
                    Label_Atrybut1.Enabled = Label_Atrybut1.Text = Kod_Atrybutu Or Label_Atrybut1.Text = ""
                Case 1
                    Label_Atrybut2.Text = dt_da.Rows(i).Item("Atr_Kod")
                    Label_Atrybut_Wartosc2.Text = dt_da.Rows(i).Item("Atr_Wartosc")
                    Label_Atrybut_Wartosc2.Tag = dt_da.Rows(i).Item("TrA_TrAId")
                    Button_Atrybut2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu Or Label_Atrybut2.Text = ""
                    Button_Atrybut_Usun2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu
                    Button_Atrybut_Pokaz2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu
                    Label_Atrybut2.Tag = Label_Atrybut2.Text = Kod_Atrybutu
                    Label_Atrybut_Wartosc2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu Or Label_Atrybut2.Text = ""
                    Label_Atrybut2.Enabled = Label_Atrybut2.Text = Kod_Atrybutu Or Label_Atrybut2.Text = ""
                Case 2
                    Label_Atrybut3.Text = dt_da.Rows(i).Item("Atr_Kod")
                    Label_Atrybut_Wartosc3.Text = dt_da.Rows(i).Item("Atr_Wartosc")
                    Label_Atrybut_Wartosc3.Tag = dt_da.Rows(i).Item("TrA_TrAId")
                    Button_Atrybut3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu Or Label_Atrybut3.Text = ""
                    Button_Atrybut_Usun3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu
                    Button_Atrybut_Pokaz3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu
                    Label_Atrybut3.Tag = Label_Atrybut3.Text = Kod_Atrybutu
                    Label_Atrybut_Wartosc3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu Or Label_Atrybut3.Text = ""
                    Label_Atrybut3.Enabled = Label_Atrybut3.Text = Kod_Atrybutu Or Label_Atrybut3.Text = ""
                Case 3
                    Label_Atrybut4.Text = dt_da.Rows(i).Item("Atr_Kod")
                    Label_Atrybut_Wartosc4.Text = dt_da.Rows(i).Item("Atr_Wartosc")
                    Label_Atrybut_Wartosc4.Tag = dt_da.Rows(i).Item("TrA_TrAId")
                    Button_Atrybut4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu Or Label_Atrybut4.Text = ""
                    Button_Atrybut_Usun4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu
                    Button_Atrybut_Pokaz4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu
                    Label_Atrybut4.Tag = Label_Atrybut4.Text = Kod_Atrybutu
                    Label_Atrybut_Wartosc4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu Or Label_Atrybut4.Text = ""
                    Label_Atrybut4.Enabled = Label_Atrybut4.Text = Kod_Atrybutu Or Label_Atrybut4.Text = ""
                Case 4
                    Label_Atrybut5.Text = dt_da.Rows(i).Item("Atr_Kod")
                    Label_Atrybut_Wartosc5.Text = dt_da.Rows(i).Item("Atr_Wartosc")
                    Label_Atrybut_Wartosc5.Tag = dt_da.Rows(i).Item("TrA_TrAId")
                    Button_Atrybut5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu Or Label_Atrybut5.Text = ""
                    Button_Atrybut_Usun5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu
                    Button_Atrybut_Pokaz5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu
                    Label_Atrybut5.Tag = Label_Atrybut5.Text = Kod_Atrybutu
                    Label_Atrybut_Wartosc5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu Or Label_Atrybut5.Text = ""
                    Label_Atrybut5.Enabled = Label_Atrybut5.Text = Kod_Atrybutu Or Label_Atrybut5.Text = ""
            End Select
        Next

    End Sub

    ''' <summary>
    ''' In chooser mode closing is cancelled and the chooser reopens, so the window never closes by
    ''' itself; only the chooser's Cancel or an End stops the program.
    ''' </summary>
    Private Sub Form_Zalaczniki_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _czy_sa_param Then
            End
        Else
            e.Cancel = True
            Wywolaj_Dokument()
        End If
    End Sub

    ''' <summary>
    ''' Reads the settings before Wywolaj_Dokument, which relies on Kod_Atrybutu and _czy_sa_param.
    ''' </summary>
    Private Sub JK_Zalaczniki_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        _Czy_Wersja_Demo = _Czy_Wersja_Demo
        Kod_Atrybutu = Rejestr_Odczytaj("Kod atrybutu załącznika").ToString.Trim


        ' The setting value, such as "*.pdf", is used as the dialog's initial file name.
        OpenFileDialog1.FileName = Rejestr_Odczytaj("Domyślne rozszerzenie załącznika <*.jpg / *.tif / *.pdf / *.*>").ToString


        ' The comparison is case-insensitive; "*.pdf" gives index 3, and any unlisted value gives
        ' 4.
        Select Case Rejestr_Odczytaj("Domyślne rozszerzenie załącznika <*.jpg / *.tif / *.pdf / *.*>").ToString.ToUpper
            Case "*.JPG"
                OpenFileDialog1.FilterIndex = 1
            Case "*.TIF"
                OpenFileDialog1.FilterIndex = 2
            Case "*.PDF"
                OpenFileDialog1.FilterIndex = 3
            Case Else
                OpenFileDialog1.FilterIndex = 4
        End Select


        ' Command() returns the raw command-line argument string, which is parsed later as
        ' Parameters.
        Parameters = Command()
        If Parameters.Trim = "" Then _czy_sa_param = False
        Wywolaj_Dokument()

    End Sub


    ''' <summary>
    ''' Registers the three extra settings with their defaults and allowed values, so they can be
    ''' read and edited as registry settings.
    ''' </summary>
    Public Sub New()

        ' To wywołanie jest wymagane przez Projektanta formularzy systemu Windows.
        InitializeComponent()

        MyApp_Par_Dodatkowe.AddNew("Kod atrybutu załącznika", "ZALACZNIK")
        MyApp_Par_Dodatkowe.AddNew("Domyślne rozszerzenie załącznika <*.jpg / *.tif / *.pdf / *.*>", "*.pdf", "", {"*.jpg", "*.tif", "*.pdf", "*.*"})
        MyApp_Par_Dodatkowe.AddNew("Pozwolić na obsługę dokumentów w buforze <Tak/Nie>", "Tak", "", {"Tak", "Nie"})

        ' The form's Tag is checked right after this call; when it is False the process ends
        ' before the form loads.
        Ustal_Connection(Me, "KB;KP", True)


        If Me.Tag = False Then
            End
        End If

    End Sub

    ''' <summary>
    ''' Usuwa wiersz załącznika pola z CDN.TraElemAtr (jego TrA_TrAId w Wartosc.Tag), gdy istniejący
    ''' załącznik wyczyszczono (Atrybut.Tag = True), albo dopisuje wiersz z nowo wybranym załącznikiem.
    ''' </summary>
    Private Sub Usun_Lub_Dopisz_Zalacznik(DeAId As Integer, Atrybut As Label, Wartosc As Label)
        ' Id is always the last token; for two-token SRS parameters this equals the second token
        ' used in Button_Zapisz.
        Dim Id As Integer = CInt(Parameters.Split(",").Last)
        ' DokTyp 0 marks an ordinary line keyed by TrA_TrEId; 901 and 902 mark service lines keyed
        ' by TrA_DokId with a type.
        Dim DokTyp As Integer = 0
        Select Case Parameters.Split(",")(0)
            Case "SRS_C" : DokTyp = 901
            Case "SRS_T" : DokTyp = 902
        End Select
        ' The values after the 0 fill @p0, @p1 and so on in order. The delete matches the exact
        ' TrA_TrAId, so other rows of the same attribute on the line stay untouched.
        If CType(Atrybut.Tag, Boolean) And DokTyp = 0 Then
            Tabela_WykonajPolecenie_ExecuteReader("DELETE FROM CDN.TraElemAtr WHERE TrA_TrEId = @p0 AND TrA_DeAId = @p1 AND TrA_TrAId = @p2", False, 0, Id, DeAId, Wartosc.Tag)
        ElseIf CType(Atrybut.Tag, Boolean) Then
            Tabela_WykonajPolecenie_ExecuteReader("DELETE FROM CDN.TraElemAtr WHERE TrA_DokId = @p0 AND TrA_DeAId = @p1 AND TrA_DokTyp = @p2 AND TrA_TrAId = @p3", False, 0, Id, DeAId, DokTyp, Wartosc.Tag)
        ElseIf DokTyp = 0 Then
            ' For example, "X,7,42" with DeAId 3 inserts TrA_TrEId 42, TrA_DeAId 3, the attribute
            ' code and the trimmed path.
            Tabela_WykonajPolecenie_ExecuteReader("INSERT INTO CDN.TraElemAtr (TrA_TrEId, TrA_DeAId, TrA_Kod, TrA_Wartosc) VALUES (@p0, @p1, @p2, @p3)", False, 0, Id, DeAId, Kod_Atrybutu, Wartosc.Text.Trim)
        Else
            Tabela_WykonajPolecenie_ExecuteReader("INSERT INTO CDN.TraElemAtr (TrA_DokId, TrA_DokTyp, TrA_DeAId, TrA_Kod, TrA_Wartosc) VALUES (@p0, @p1, @p2, @p3, @p4)", False, 0, Id, DokTyp, DeAId, Kod_Atrybutu, Wartosc.Text.Trim)
        End If
    End Sub

    Private Sub Button_Atrybut_Pokaz1_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Pokaz1.Click
        ' Explorer opens the stored path with its associated program. Removing embedded quotes
        ' before wrapping keeps the path a single quoted argument.
        Call Process.Start("explorer", Chr(34) & Label_Atrybut_Wartosc1.Text.Replace(Chr(34), "") & Chr(34))
    End Sub

    Private Sub Button_Atrybut_Pokaz2_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Pokaz2.Click
        Call Process.Start("explorer", Chr(34) & Label_Atrybut_Wartosc2.Text.Replace(Chr(34), "") & Chr(34))
    End Sub

    Private Sub Button_Atrybut_Pokaz3_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Pokaz3.Click
        Call Process.Start("explorer", Chr(34) & Label_Atrybut_Wartosc3.Text.Replace(Chr(34), "") & Chr(34))
    End Sub

    Private Sub Button_Atrybut_Pokaz4_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Pokaz4.Click
        Call Process.Start("explorer", Chr(34) & Label_Atrybut_Wartosc4.Text.Replace(Chr(34), "") & Chr(34))
    End Sub

    Private Sub Button_Atrybut_Pokaz5_Click(sender As System.Object, e As System.EventArgs) Handles Button_Atrybut_Pokaz5.Click
        Call Process.Start("explorer", Chr(34) & Label_Atrybut_Wartosc5.Text.Replace(Chr(34), "") & Chr(34))
    End Sub
End Class
