' Test helpers: one UI thread for every test, the test database and settings, and driving the
' program's dialogs.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Pomoc
    Private ReadOnly Kolejka As New BlockingCollection(Of Action)
    Private ReadOnly Zegary As New List(Of IDisposable)
    Private ReadOnly Bledy_W_Oknach As New List(Of Runtime.ExceptionServices.ExceptionDispatchInfo)
    Private ReadOnly Watek_UI As Thread = Uruchom_Watek()
    Public ReadOnly Katalog As String = Path.Combine(Path.GetTempPath(), "jk_testy")

    Private Function Uruchom_Watek() As Thread
        Dim t As New Thread(Sub()
                                For Each a In Kolejka.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs the test's body on the UI thread, on a clean database and settings.
    ''' </summary>
    Public Sub Na_UI(Cialo As Action)
        Dim Blad As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using Gotowe As New ManualResetEventSlim
            Kolejka.Add(Sub()
                            ' A message no test waits for is closed after a while, with the dialogs under it, and
                            ' fails the test.
                            Dim Nieoczekiwane As New List(Of String)
                            Dim Straz As New System.Windows.Forms.Timer With {.Interval = 3000}
                            AddHandler Straz.Tick, Sub()
                                                       For Each k In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Name = "Form_Komunikat").ToList
                                                           Nieoczekiwane.Add(k.Controls("Label_Tekst").Text)
                                                       Next
                                                       If Nieoczekiwane.Count > 0 Then Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList.ForEach(Sub(x) x.Close())
                                                   End Sub
                            Straz.Start()
                            Try
                                Przygotuj()
                                Cialo()
                                If Bledy_W_Oknach.Count > 0 Then Bledy_W_Oknach(0).Throw()
                                Assert.Empty(Nieoczekiwane)
                            Catch ex As Exception
                                Blad = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                            Finally
                                Straz.Dispose()
                                Zegary.ForEach(Sub(z) z.Dispose())
                                Zegary.Clear()
                                Bledy_W_Oknach.Clear()
                                For Each f In Application.OpenForms.Cast(Of Form).ToList
                                    f.Dispose()
                                Next
                                Gotowe.Set()
                            End Try
                        End Sub)
            If Not Gotowe.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("Okno programu czeka na odpowiedź.")
        End Using
        If Blad IsNot Nothing Then Blad.Throw()
    End Sub

    ''' <summary>
    ''' The test database anew from stubs/erp/schemat.sql, settings with the folders in a fresh
    ''' temp folder and KAS polling off.
    ''' </summary>
    Private Sub Przygotuj()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(Rejestr_Klucz, False)
        Rejestr_ZapiszPath("Połączenie", "Connection_Baza", "Data Source=127.0.0.1," & If(Environment.GetEnvironmentVariable("JK_ERP_PORT"), "55432") & ";Initial Catalog=jk_erp_testy;User ID=jk;Password=jk", False)
        If Directory.Exists(Katalog) Then Directory.Delete(Katalog, True)
        For Each k In {"Nowe", "Zapisane"}
            Directory.CreateDirectory(Path.Combine(Katalog, k))
            Rejestr_Zapisz("Ścieżka do " & If(k = "Nowe", "nowych", "zapisanych") & " plików KAS", Path.Combine(Katalog, k), False)
        Next
        Rejestr_Zapisz("Co ile sekund sprawdzać pliki KAS", "0", False)
        Rejestr_Zapisz("Co ile sekund sprawdzać pliki TRS", "0", False)
        Ustal_Connection(New Form, "", True)
        Dim Schemat As String = Path.Combine(Path.GetDirectoryName(GetType(Pomoc).Assembly.Location), "..", "..", "..", "..", "..", "stubs", "erp", "schemat.sql")
        Using cn = Polaczenie(), cmd As New NpgsqlCommand(File.ReadAllText(Schemat), cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        JK_Tankomaty.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ''' <summary>
    ''' Runs SQL on the test database with its values as @p0, @p1, ...; gives the rows.
    ''' </summary>
    Public Function Sql(Polecenie As String, ParamArray Wartosci() As Object) As DataTable
        Return Tabela_Select_Parametry(Polecenie, Wartosci)
    End Function

    ''' <summary>
    ''' The main window, as the program starts it (Form1's default instance), shown.
    ''' </summary>
    Public Function Okno_Glowne(Optional Przed_Pokazaniem As Action = Nothing) As Form1
        Dim f As Form1 = JK_Tankomaty.My.MyProject.Forms.Form1
        If Przed_Pokazaniem IsNot Nothing Then Przed_Pokazaniem()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' A product in the ERP with its price (Nothing: none) and stock in warehouse 1 (Nothing: none).
    ''' </summary>
    Public Function Dodaj_Towar(Kod As String, Nazwa As String, Cena As Object, Zapas As Object) As Integer
        Dim Id As Integer = Sql("insert into cdn.Towary (Twr_Kod, Twr_Nazwa) values (@p0, @p1) returning Twr_TwrId", Kod, Nazwa).Rows(0)(0)
        If Cena IsNot Nothing Then Sql("insert into cdn.TwrCeny (TwC_TwrID, TwC_TwCNumer, TwC_Wartosc) values (@p0, 1, @p1) returning 1", Id, Cena)
        If Zapas IsNot Nothing Then Sql("insert into cdn.TwrZasoby (TwZ_TwrID, TwZ_MagID, TwZ_Data, TwZ_Ilosc) values (@p0, 1, current_date - 1, @p1) returning 1", Id, Zapas)
        Return Id
    End Function

    ''' <summary>
    ''' A dispenser sale waiting for payment, as the KAS import writes it.
    ''' </summary>
    Public Sub Dodaj_Tankowanie(Guid As String, Dystrybutor As Integer, Id_Produktu As Integer, TwrID As Integer, Ilosc As Decimal, Cena As Decimal)
        Sql("insert into dbo.JK_Tankomaty (JK_Tankomaty_Guid, JK_Tankomaty_Dystrybutor, JK_Tankomaty_ID_Produktu, JK_Tankomaty_TwrID, JK_Tankomaty_Ilosc, JK_Tankomaty_Cena, JK_Tankomaty_Wartosc) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6) returning 1",
            Guid, Dystrybutor.ToString, Id_Produktu, TwrID, Ilosc, Cena, Math.Round(Ilosc * Cena, 2))
    End Sub

    Public Function Dodaj_Kontrahenta(Kod As String, NIP As String, Nazwa As String) As Integer
        Return Sql("insert into cdn.Kontrahenci (Knt_Kod, Knt_NIP, Knt_Nazwa1, Knt_KodPocztowy, Knt_Miasto, Knt_Ulica, Knt_NrDomu) values (@p0, @p1, @p2, '00-001', 'Warszawa', 'Prosta', '1') returning Knt_KntId", Kod, NIP, Nazwa).Rows(0)(0)
    End Function

    Public Function Kafelek(f As Form1, Guid As String) As Tankomat1
        Return f.FlowLayoutPanel1.Controls(Guid)
    End Function

    Public Function Kolumna(DGV As DataGridView, Nazwa As String) As List(Of Object)
        Return DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(Nazwa).Value).ToList
    End Function

    ''' <summary>
    ''' Once a form that Czy picks is shown, runs Akcja on it; returns what a message window said.
    ''' </summary>
    Public Sub Gdy_Otwarte(Czy As Func(Of Form, Boolean), Akcja As Action(Of Form))
        Dim Zegar As New System.Windows.Forms.Timer With {.Interval = 50}
        Zegary.Add(Zegar)
        AddHandler Zegar.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso Czy(x))
                                   If f Is Nothing Then Exit Sub
                                   Zegar.Dispose()
                                   Try
                                       Akcja(f)
                                   Catch ex As Exception
                                       ' A failed check closes the window, and the test fails with it.
                                       Bledy_W_Oknach.Add(Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex))
                                       f.Close()
                                   End Try
                               End Sub
        Zegar.Start()
    End Sub

    ''' <summary>
    ''' Closes the next message window and adds its text to Teksty.
    ''' </summary>
    Public Sub Zamknij_Komunikat(Teksty As List(Of String))
        Gdy_Otwarte(Function(f) f.Name = "Form_Komunikat", Sub(f)
                                                              Teksty.Add(f.Controls("Label_Tekst").Text)
                                                              f.Close()
                                                          End Sub)
    End Sub

    ''' <summary>
    ''' Raises a control's protected On... event method, as a user's action does.
    ''' </summary>
    Public Sub Wywolaj(Kontrolka As Object, Metoda As String, Argument As EventArgs)
        Kontrolka.GetType().GetMethod(Metoda, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Kontrolka, {Argument})
    End Sub

    Public Sub Kliknij(Kontrolka As Control)
        Wywolaj(Kontrolka, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub
End Module
