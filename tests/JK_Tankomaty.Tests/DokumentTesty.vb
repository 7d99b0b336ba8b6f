''' <summary>
''' Drives the main window against the database through two sales. Dwa_Kafelki opens the window with
''' two fuel products and one fuelling of each. The test sells both fuellings on a cash receipt,
''' then sells one more product on an invoice that splits its payment between cash and card. After
''' each sale it reads the document header, the items, the payment events and the fuelling table
''' back with SQL, and checks the window's state. The invoice part relies on the receipt being made
''' first: its payment list still holds the receipt's row.
''' </summary>
Public Class DokumentTesty
    ''' <summary>
    ''' Product IDs returned by Dodaj_Towar in Dwa_Kafelki; the item check expects them as
    ''' TrE_TwrId.
    ''' </summary>
    Private P95, P98 As Integer

    Private Function Dwa_Kafelki() As Form1
        Return Okno_Glowne(Sub()
                               P95 = Dodaj_Towar("Plaiwo 95", "Benzyna 95", 5.99D, Nothing)
                               P98 = Dodaj_Towar("Paliwo 98", "Benzyna 98", 6.5D, Nothing)
                               ' T1 is 12.34 at 5.99 and T2 is 10 at 6.50, so together they make
                               ' 73.9166 + 65 = 138.9166, which is the 138.92 of the receipt's
                               ' payment.
                               Dodaj_Tankowanie("T1", 1, 1, P95, 12.34D, 5.99D)
                               Dodaj_Tankowanie("T2", 2, 2, P98, 10D, 6.5D)
                           End Sub)
    End Function

    ''' <summary>
    ''' Gives one "name amount" string per payment event, in the order the events were made, so
    ''' later checks also see the payments of earlier documents.
    ''' </summary>
    Private Function Platnosci() As List(Of String)
        Return Sql("select FPl_Nazwa || ' ' || BZd_Kwota from cdn.BnkZdarzenia join cdn.FormyPlatnosci on FPl_FPlId = BZd_FPlId order by BZd_BZdID").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToList
    End Function

    <Fact>
    Public Sub Paragon_za_gotowke_i_faktura_z_podzialem_platnosci()
        Na_UI(Sub()
                  Dim f = Dwa_Kafelki()
                  Kliknij(Kafelek(f, "T1"))
                  Kliknij(Kafelek(f, "T2"))
                  ' Registered before the click, so the payment window is saved with the amounts
                  ' it proposes once it opens.
                  Gdy_Otwarte(Function(x) TypeOf x Is Form_Zaplac, Sub(z) CType(z, Form_Zaplac).Button_Zapisz.PerformClick())
                  f.Button_Gotowka.PerformClick()

                  Dim Nag = Sql("select TrN_TypDokumentu, TrN_Rodzaj, TrN_NumerPelny, TrN_PodID, TrN_MagZrdId, TrN_Bufor, FPl_Nazwa, TrN_TrNID from cdn.TraNag join cdn.FormyPlatnosci on FPl_FPlId = TrN_FPlId").Rows
                  ' Take(7) leaves out TrN_TrNID. TrN_Bufor is 1 here because the buffer setting
                  ' is changed to "Nie" only later in the test.
                  Assert.Equal(New Object() {305, 305000, "PA/1/" & Today.Year, 1, 1, 1, "Gotówka"}, Nag.Cast(Of DataRow).Single.ItemArray.Take(7).ToArray)
                  Assert.Equal({P95 & " 12.3400 5.99", P98 & " 10.0000 6.50"}, Sql("select TrE_TwrId || ' ' || TrE_Ilosc || ' ' || TrE_Cena from cdn.TraElem order by TrE_Lp").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
                  Assert.Equal({"Gotówka 138.92"}, Platnosci())
                  ' Both fuellings have a row of type 2 once the receipt is saved.
                  Assert.Equal(2, Sql("select * from dbo.JK_Tankomaty where JK_Tankomaty_Typ = 2").Rows.Count)
                  Assert.Equal({"T1", "T2"}, Kolumna(f.DGV_Zap, "DGV_Zap_Guid"))
                  ' After saving, the window is emptied: no items, no tiles and a zero total.
                  Assert.Equal(0, f.DGV_Pozycje.Rows.Count)
                  Assert.Equal(0, f.FlowLayoutPanel1.Controls.Count)
                  Assert.Equal("0,00", f.Label_Kwota_Razem.Text)

                  ' An invoice for a named customer and another receiver, cash and card, out of the buffer.
                  Dim Firma = Dodaj_Kontrahenta("FIRMA", "5250000001", "Firma Sp. z o.o.")
                  Dim Odbiorca = Dodaj_Kontrahenta("ODBIOR", "5260000002", "Odbiorca SA")
                  ' From here on, documents are made outside the buffer, which the invoice's
                  ' TrN_Bufor of 0 confirms.
                  Rejestr_Zapisz("Czy generować dokumenty do bufora", "Nie", False)
                  Dodaj_Towar("AAA", "Olej", 25.5D, 5D)
                  f.Button_Odswiez.PerformClick()
                  f.Button_Dodaj_Towar_do_Dokumentu.PerformClick()
                  f.Button_Faktura.PerformClick()
                  f.JK_TextBox_NIP.Text = "5250000001"
                  f.TextBox_NrSamochodu.Text = "WA 12345"
                  Gdy_Otwarte(Function(x) TypeOf x Is Form_Zaplac, Sub(x)
                                                                       Dim z = CType(x, Form_Zaplac)
                                                                       z.JK_TextBox_Odb_NIP.Text = "5260000002"
                                                                       z.NumericUpDown_Gotowka.Value = 10
                                                                       ' The product goes onto the invoice once at 25.50.
                                                                       ' With 10 paid in cash, the second form of payment
                                                                       ' is offered the rest: 25.50 − 10 = 15.50.
                                                                       Assert.Equal(15.5D, z.NumericUpDown_Fpl1.Value)
                                                                       z.Button_Zapisz.PerformClick()
                                                                   End Sub)
                  f.Button_Gotowka.PerformClick()
                  Dim Faktura = Sql("select TrN_TrNID, TrN_TypDokumentu, TrN_NumerPelny, TrN_PodID, TrN_OdbID, TrN_Bufor from cdn.TraNag where TrN_TypDokumentu = 302").Rows(0)
                  ' Skip(1) drops the ID, which is kept in Faktura(0) for the attribute query
                  ' below.
                  Assert.Equal(New Object() {302, "FA/1/" & Today.Year, Firma, Odbiorca, 0}, Faktura.ItemArray.Skip(1).ToArray)
                  Assert.Equal("Nr_Samochodu WA 12345", Sql("select DAt_Kod || ' ' || DAt_WartoscTxt from cdn.DokAtrybuty where DAt_TrNID = @p0", Faktura(0)).Rows(0)(0))
                  ' The receipt's payment is still first, and the invoice adds one event for each
                  ' form of payment.
                  Assert.Equal({"Gotówka 138.92", "Gotówka 10.00", "Karta 15.50"}, Platnosci())
                  Assert.False(f.TextBox_NrSamochodu.Enabled)
              End Sub)
    End Sub
End Class
