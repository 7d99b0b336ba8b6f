Imports JK_Bibliotekax_4.JK_Struktury.JK_MT940_Wyciagi_Class

Public Class RaportyTesty
    ''' <summary>
    ''' Builds one statement element; the trailing strings become its transaction description lines.
    ''' </summary>
    Private Function Element(Kierunek As JK_MT940_Pozycja_Element.Kierunek_Kwoty, Kwota As Decimal, Rachunek As String, Opis As String, ParamArray Tranzakcja() As String) As JK_MT940_Pozycja_Element
        Return New JK_MT940_Pozycja_Element With {.Kierunek = Kierunek, .Kwota = Kwota, .Rachunek_Klienta = Rachunek, .Dodatkowy_opis = Opis, .Opis_Tranzakcji = Tranzakcja}
    End Function

    Private Function Wyciag(Baza As String, Numer As String, ParamArray Pozycje() As JK_MT940_Pozycja) As JK_MT940_Wyciag
        Return New JK_MT940_Wyciag With {.Nazwa_Bazy_CDN = Baza, .Numer_Rachunku = "1234567890123456", .Numer_Wyciągu = Numer, .Data_Wyciagu = "261214", .Pozycje = Pozycje}
    End Function

    <Fact>
    Public Sub Wyciagi_staja_sie_raportem_z_zapisami_w_wersji_demo()
        Na_UI(Sub()
                  Dim f = Okno_Glowne()
                  ' The account number is stored with spaces and dashes, but its digits match the
                  ' statement's account, so the report is expected to link to this account.
                  Dim Bank As Integer = Sql("insert into cdn.BnkRachunki (BRa_Symbol, BRa_RachunekNr) values ('BANK', '12 3456-7890 1234-56') returning BRa_BRaID").Rows(0)(0)
                  Dim Firma = Dodaj_Kontrahenta("FIRMA", "5250000001", "Firma Sp. z o.o.")
                  Dim Pra As Integer = Sql("insert into cdn.Pracidx (Pra_Kod, Pra_Nazwisko) values ('KOWALSKI', 'Kowalski') returning Pra_PraId").Rows(0)(0)
                  Dim Etat As Integer = Sql("insert into cdn.PracEtaty (PRE_PraId, PRE_Kod, PRE_Nazwisko, PRE_DataDo) values (@p0, 'KOWALSKI', 'Kowalski', '2999-12-31') returning PRE_PreId", Pra).Rows(0)(0)
                  ' Payment schemes map accounts to owners: type 1 is the contractor and type 3
                  ' the employee contract. 33330000 points to contract 999, which does not exist.
                  Sql("insert into cdn.SchematPlatnosci (SPL_PodmiotID, SPL_PodmiotTyp, SPL_RachunekNr0) values (@p0, 1, '11110000'), (@p1, 3, '22220000'), (999, 3, '33330000') returning 1", Firma, Etat)

                  Dim Plus = JK_MT940_Pozycja_Element.Kierunek_Kwoty.Plus
                  Dim Pierwsza As New JK_MT940_Pozycja With {.Elementy = {Element(Plus, 100.5D, "11110000", "Zapłata FV 1"),
                                                                         Element(JK_MT940_Pozycja_Element.Kierunek_Kwoty.Minus, 2000D, "22220000", "Pensja"),
                                                                         Element(Plus, 7.25D, "99990000", "", "Wpłata ", " gotówka"),
                                                                         Element(Plus, 1D, "33330000", "Bez etatu")}}
                  ' Adds four more positions with two elements each. Statement 1/2026 then has 4 +
                  ' 8 = 12 elements, of which the demo limit keeps 10.
                  Dim Reszta = Enumerable.Range(1, 4).Select(Function(i) New JK_MT940_Pozycja With {.Elementy = {Element(Plus, i, "", ""), Element(Plus, i, "", "")}}).ToArray
                  ' Two statements belong to the test database and one to another database. Only
                  ' the first of the two is expected to be transferred.
                  f.Dokumenty_MT940_Wyciagi.Wyciagi.AddRange({Wyciag("jk_erp_testy", "1/2026", {Pierwsza}.Concat(Reszta).ToArray), Wyciag("jk_erp_testy", "2/2026", Pierwsza), Wyciag("inna_baza", "9/2026", Pierwsza)})

                  ' The ERP login has to succeed before the reports are added.
                  Assert.True(JK_CDN_Logowanie_OPT("KB", Nothing, New CDNBase.ApplicationClass, JK_OPT_Login))
                  ' Under a culture with a decimal point the amounts stay as they are.
                  Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                  Try
                      f.Dodaj_Raporty("jk_erp_testy")
                  Finally
                      Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pl-PL")
                  End Try

                  Dim Raport = Sql("select BRp_BRpID, BRp_BRaID, BRp_NumerObcy, BRp_DataDok, BRp_DataZam, BRp_Zamkniety from cdn.BnkRaporty").Rows.Cast(Of DataRow).Single
                  ' Skip(1) leaves out the generated ID. Both dates come from 261214, and 0 marks
                  ' the report as open.
                  Assert.Equal(New Object() {Bank, "1/2026", #12/14/2026#, #12/14/2026#, 0}, Raport.ItemArray.Skip(1).ToArray)
                  Dim Zapisy = Sql("select DDf_Symbol, BZp_Kierunek, BZp_Kwota, BZp_PodmiotTyp, BZp_PodmiotID, BZp_RachunekNr, BZp_Opis, BZp_BRaID, BZp_DataDok from cdn.BnkZapisy join cdn.DokDefinicje on DDf_DDfID = BZp_DDfId where BZp_BRpID = @p0 order by BZp_BZpID", Raport(0)).Rows
                  Assert.Equal(10, Zapisy.Count)
                  ' An incoming amount becomes a KP entry with direction 1, linked to the
                  ' contractor that owns account 11110000.
                  Assert.Equal(New Object() {"KP", 1, 100.5D, 1, Firma, "11110000", "Zapłata FV 1", Bank, #12/14/2026#}, Zapisy(0).ItemArray)
                  ' An outgoing amount becomes a KW entry with direction -1 and goes to the
                  ' employee contract. Index 5, the account number, is dropped.
                  Assert.Equal(New Object() {"KW", -1, 2000D, 3, Etat, "Pensja"}, Zapisy(1).ItemArray.Take(7).Where(Function(x, i) i <> 5).ToArray)
                  ' The element has no extra description, so its transaction lines are trimmed and
                  ' joined with a line break. The unknown account falls to owner type 1 with ID 1.
                  Assert.Equal(New Object() {1, 1, "Wpłata" & vbNewLine & "gotówka"}, Zapisy(2).ItemArray.Skip(3).Take(4).Where(Function(x, i) i <> 2).ToArray)
                  ' The account whose contract is missing gets the same type 1, ID 1 owner as the
                  ' unknown account.
                  Assert.Equal(New Object() {1, 1, "Bez etatu"}, Zapisy(3).ItemArray.Skip(3).Take(4).Where(Function(x, i) i <> 2).ToArray)

                  ' The status window stays open after the transfer, so its log can be read here.
                  Dim Status = Application.OpenForms("Form_Status").Controls("Opisy").Text
                  Assert.Contains("Liczba wyciągów do przeniesienia: 2 - wersja DEMO przenosi 1 wyciąg oraz max 10 pozycji.", Status)
                  Assert.Contains("Brak podmiotu z rachunkiem: 99990000 zostanie użyty kontrahent !NIEOKREŚLONY!", Status)
                  Assert.DoesNotContain("Błąd", Status)
              End Sub)
    End Sub
End Class
