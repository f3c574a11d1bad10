Imports System.Reflection
Imports System.Threading
Imports JK_Bibliotekax_4
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Wspólne dla testów: baza zastępcza (stubs/baza.sh) ze świeżymi danymi przykładowymi, okna
''' programu na własnym wątku i odpowiedzi na okna modalne: komunikaty, wybór pliku, wybór dokumentu.
''' </summary>
Public Module Pomoc

    Public Komunikaty As New List(Of String)
    Public Przy_Wyborze As Action(Of Form_Wybor_Dokumentu)
    Public Wybory As Integer
    Public Dialog_Pliku As OpenFileDialog
    Public Plik As String
    Private Bledy As New List(Of Exception)

    ''' <summary>
    ''' Połączenie z ustawień programu i dane z stubs/dane.sql, jak po starcie bazy zastępczej.
    ''' </summary>
    Public Sub Baza_Przykladowa()
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\JK\JKZalaczniki")
            For Each n As String In {"Baza - dostawca", "Baza - connection string"}
                Rejestr_Zapisz(n, k.GetValue(n), False)
            Next
        End Using
        Rejestr_Zapisz("Kod atrybutu załącznika", "ZALACZNIK", False)
        Rejestr_Zapisz("Pozwolić na obsługę dokumentów w buforze <Tak/Nie>", "Tak", False)
        Ustal_Connection(New Form, "KB;KP", True)
        Dim dane As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "dane.sql")
        Tabela_WykonajPolecenie_ExecuteReader("TRUNCATE cdn.Magazyny, cdn.DefAtrybuty RESTART IDENTITY CASCADE; " & IO.File.ReadAllText(dane), False, 0)
        Komunikaty.Clear()
        Wybory = 0
        Module_JK_Licencja._Czy_Wersja_Demo = True
    End Sub

    ''' <summary>
    ''' Wykonuje test na nowym wątku okien (okna domyślne My.Forms są osobne dla każdego wątku);
    ''' błąd z wątku, także z obsługi zdarzeń okien, wraca do testu.
    ''' </summary>
    Public Sub NaWatku(akcja As Action)
        Bledy.Clear()
        Dim t As New Thread(Sub()
                                AddHandler Application.ThreadException, Sub(s, e) Bledy.Add(e.Exception)
                                Using zegar As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                    AddHandler zegar.Tick, AddressOf Odpowiedz
                                    Try
                                        akcja()
                                    Catch ex As Exception
                                        Bledy.Add(ex)
                                    End Try
                                End Using
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    f.Hide()
                                    f.Dispose()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(60000), "wątek okien nie skończył pracy")
        If Bledy.Count > 0 Then Throw New Exception("błąd w oknach", Bledy(0))
    End Sub

    Private Sub Odpowiedz(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType.Name = "MessageBoxForm" Then
                Komunikaty.Add(Pole(f, "msgbox_text"))
                f.Close()
            ElseIf TypeOf f Is Form_Wybor_Dokumentu AndAlso f.Modal Then
                Wybory += 1
                Przy_Wyborze(f)
            End If
        Next
        If Dialog_Pliku IsNot Nothing AndAlso Pole(Dialog_Pliku, "form").Visible Then
            Pole(Dialog_Pliku, "fileNameComboBox").Text = Plik
            Pole(Dialog_Pliku, "openSaveButton").PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Okno główne, jak po starcie z wierszem poleceń Parametry ("" - bez parametru, z wyborem
    ''' dokumentu). Load czyta wiersz poleceń procesu (tu: hosta testów), więc test podaje swój.
    ''' </summary>
    Public Function Okno_Glowne(Parametry As String) As Form_Zalaczniki
        Dim f As Form_Zalaczniki = JK_Zalaczniki.My.MyProject.Forms.Form_Zalaczniki
        RemoveHandler f.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), f, "JK_Zalaczniki_Load"), EventHandler)
        f.Kod_Atrybutu = Rejestr_Odczytaj("Kod atrybutu załącznika")
        f.Parameters = Parametry
        GetType(Form_Zalaczniki).GetField("_czy_sa_param", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, Parametry <> "")
        If Parametry <> "" Then f.Show()
        GetType(Form_Zalaczniki).GetMethod("Wywolaj_Dokument", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        Return f
    End Function

    ''' <summary>
    ''' W oknie wyboru: typ dokumentu, dokument i jego pozycja (numery wierszy), potem OK.
    ''' </summary>
    Public Function Wybierz(Typ As Integer, Dokument As Integer, Pozycja As Integer) As Action(Of Form_Wybor_Dokumentu)
        Return Sub(w)
                   w.ComboBox_TypDok.SelectedIndex = Typ
                   w.DGV_Dokument.CurrentCell = w.DGV_Dokument.Rows(Dokument).Cells(1)
                   w.DGV_Pozycje.CurrentCell = w.DGV_Pozycje.Rows(Pozycja).Cells(1)
                   w.Button_OK.PerformClick()
               End Sub
    End Function

    Public Function Pole(o As Object, Nazwa As String) As Object
        Dim t As Type = o.GetType
        Do While t.GetField(Nazwa, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            t = t.BaseType
        Loop
        Return t.GetField(Nazwa, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    Public Function Sql(Polecenie As String, ParamArray Wartosci() As Object) As DataTable
        Return Tabela_WykonajPolecenie_ExecuteReader(Polecenie, False, 0, Wartosci)
    End Function

End Module
