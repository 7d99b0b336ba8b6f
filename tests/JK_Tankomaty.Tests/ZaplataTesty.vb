Imports System.IO

Public Class ZaplataTesty
    Private Function Zaplata(NIP As String, Kwota As Double, Gotowka As Boolean, Paragon As Boolean) As Form_Zaplac
        Dim z As New Form_Zaplac(NIP, "", Kwota, Gotowka, Paragon)
        z.Show()
        Return z
    End Function

    ''' <summary>
    ''' Drives one payment form through cash change, moving the amount with F9, a shortfall covered
    ''' by a second method, the NIP length check on F12, then card mode and the invoice customer
    ''' check.
    ''' </summary>
    <Fact>
    Public Sub Zaplata_liczy_reszte_i_Zapisz_odmawia()
        Na_UI(Sub()
                  Okno_Glowne()
                  Dim z = Zaplata("", 100, True, True)
                  ' With 100 due and cash chosen, the due label shows the amount with two decimals
                  ' and a comma, and change starts at zero.
                  Assert.Equal({"100,00", "0,00"}, {z.Label_DoZaplaty.Text.Trim, z.Label_Reszta.Text})
                  ' Paying 120 in cash on 100 due leaves the first other method at 0, and change
                  ' is 120 − 100 = 20.
                  z.NumericUpDown_Gotowka.Value = 120
                  Assert.Equal(0D, z.NumericUpDown_Fpl1.Value)
                  Assert.Equal("20,00", z.Label_Reszta.Text)
                  Wywolaj(z, "OnKeyDown", New KeyEventArgs(Keys.F9))
                  ' After F9 the whole 120 sits in the first other method and cash drops to 0.
                  ' Change stays 20 because the total paid has not changed.
                  Assert.Equal({0D, 120D}, {z.NumericUpDown_Gotowka.Value, z.NumericUpDown_Fpl1.Value})
                  Assert.Equal("20,00", z.Label_Reszta.Text)
                  z.NumericUpDown_Gotowka.Value = 30
                  z.NumericUpDown_Fpl1.Value = 0
                  ' 30 in cash plus 0 elsewhere gives 30 − 100 = −70, and the save button stays
                  ' disabled while the payments fall short.
                  Assert.Equal("-70,00", z.Label_Reszta.Text)
                  Assert.False(z.Button_Zapisz.Enabled)
                  ' Choosing a transfer as the second method enables its field and fills it with
                  ' the missing 70. That brings the total to 100, so saving is enabled again.
                  z.ComboBox_FPL2.SelectedItem = "Przelew"
                  Assert.True(z.NumericUpDown_Fpl2.Enabled)
                  Assert.Equal(70D, z.NumericUpDown_Fpl2.Value)
                  Assert.True(z.Button_Zapisz.Enabled)

                  ' Komunikaty gathers message texts for the rest of this test, so later checks
                  ' pick messages by index. The invoice message is at index 1 because the NIP
                  ' message came first.
                  Dim Komunikaty As New List(Of String)
                  Zamknij_Komunikat(Komunikaty)
                  ' A nine-digit NIP keeps the form open (DialogResult None) and raises exactly
                  ' one message. Clearing the NIP then lets F12 close with OK, so an empty NIP
                  ' passes where a short one fails.
                  z.JK_TextBox_Pod_NIP.Text = "123456789"
                  Wywolaj(z, "OnKeyDown", New KeyEventArgs(Keys.F12))
                  Assert.Equal(DialogResult.None, z.DialogResult)
                  Assert.Contains("Nip powinien zawieraż 10 cyfr!", Assert.Single(Komunikaty))
                  z.JK_TextBox_Pod_NIP.Text = ""
                  Wywolaj(z, "OnKeyDown", New KeyEventArgs(Keys.F12))
                  Assert.Equal(DialogResult.OK, z.DialogResult)

                  ' Card: the whole amount on the card, cash the second method.
                  z = Zaplata("", 100, False, True)
                  Assert.Equal({"Karta", "Gotówka"}, {z.Label_FPL1.Text, z.ComboBox_FPL1.Text})
                  Assert.Equal(100D, z.NumericUpDown_Gotowka.Value)
                  ' Escape closes the card-mode form with Cancel.
                  Wywolaj(z, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                  Assert.Equal(DialogResult.Cancel, z.DialogResult)

                  ' An invoice needs a customer found by its NIP.
                  z = Zaplata("5250000001", 100, True, False)
                  ' Paragon False asks for an invoice. With no stored customer for this NIP, Save
                  ' adds a second message and does not close the form.
                  Zamknij_Komunikat(Komunikaty)
                  z.Button_Zapisz.PerformClick()
                  Assert.Contains("Uzupełnij dane kontrahenta!", Komunikaty(1))
                  ' Once the customer exists, a new form for the same NIP fills the buyer box with
                  ' the name on one line and "postcode city, street number" on the next. The
                  ' recipient box gets the same text.
                  Dodaj_Kontrahenta("FIRMA", "5250000001", "Firma Sp. z o.o.")
                  z = Zaplata("5250000001", 100, True, False)
                  Assert.Equal("Firma Sp. z o.o." & vbNewLine & "00-001 Warszawa, Prosta 1", z.JK_TextBox_KNT.Text)
                  Assert.Equal(z.JK_TextBox_KNT.Text, z.JK_TextBox_KNT_ODB.Text)
                  z.Button_Zapisz.PerformClick()
                  Assert.Equal(DialogResult.OK, z.DialogResult)
                  ' The count is still 2, which shows that the successful save raised no further
                  ' message.
                  Assert.Equal(2, Komunikaty.Count)
              End Sub)
    End Sub

    ''' <summary>
    ''' Picks a customer from the list opened by F5 on the payment form, then edits and adds
    ''' customers from a list opened on its own.
    ''' </summary>
    <Fact>
    Public Sub Wybor_i_edycja_kontrahenta()
        Na_UI(Sub()
                  Okno_Glowne()
                  ' Firma holds the id that is compared with the database below, to show that
                  ' editing updates this row and does not insert a new one.
                  Dim Firma = Dodaj_Kontrahenta("FIRMA", "5250000001", "Firma Sp. z o.o.")
                  Dodaj_Kontrahenta("INNA", "7770000002", "Inna firma")
                  Dim z = Zaplata("", 100, True, False)
                  ' The handler is registered before F5, so it is in place when the list dialog
                  ' opens.
                  Gdy_Otwarte(Function(x) TypeOf x Is Form_KNT, Sub(x)
                                                                    Dim k = CType(x, Form_KNT)
                                                                    ' A placeholder row comes before the two added
                                                                    ' customers. Row 1 is FIRMA, and its address column
                                                                    ' is built from postcode, city, street and house
                                                                    ' number.
                                                                    Assert.Equal({"!NIEOKREŚLONY!", "FIRMA", "INNA"}, Kolumna(k.DGV_Knt, "Knt_Kod"))
                                                                    Assert.Equal("00-001 Warszawa, Prosta 1", k.DGV_Knt.Rows(1).Cells("Adres").Value)
                                                                    ' The lower-case "firma sp" still matches "Firma Sp.
                                                                    ' z o.o.", so the filter ignores case. "Inna firma"
                                                                    ' does not contain the phrase and drops out.
                                                                    k.TextBox_Szukaj.Text = "firma sp"
                                                                    Wywolaj(k.TextBox_Szukaj, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                                    Assert.Equal({"FIRMA"}, Kolumna(k.DGV_Knt, "Knt_Kod"))
                                                                    ' Double-clicking row 0 of the filtered grid picks
                                                                    ' FIRMA, and the payment form then holds its NIP and
                                                                    ' name.
                                                                    Wywolaj(k.DGV_Knt, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                                                                End Sub)
                  Wywolaj(z, "OnKeyDown", New KeyEventArgs(Keys.F5))
                  Assert.Equal("5250000001", z.JK_TextBox_Pod_NIP.Text)
                  Assert.StartsWith("Firma Sp. z o.o.", z.JK_TextBox_KNT.Text)

                  ' Edit: the dialog opens on the row's data, and the list shows what was saved.
                  Dim Lista As New Form_KNT
                  Lista.Show()
                  ' Row 1 is selected so that Edit opens on FIRMA and not on the placeholder.
                  Lista.DGV_Knt.Rows(1).Selected = True
                  Gdy_Otwarte(Function(x) TypeOf x Is Form_Nowy_KNT, Sub(x)
                                                                         Dim n = CType(x, Form_Nowy_KNT)
                                                                         ' The edit dialog splits the stored address back
                                                                         ' into fields. The empty last value is the flat
                                                                         ' number, which FIRMA was never given.
                                                                         Assert.Equal({"5250000001", "Firma Sp. z o.o.", "Warszawa", "00-001", "Prosta", "1", ""},
                                                                                      {n.JK_TextBox_NIP.Text, n.JK_TextBox_Nazwa.Text, n.JK_TextBox_Miasto.Text, n.JK_TextBox_Kod_P.Text, n.JK_TextBox_Ulica.Text, n.JK_TextBox_Nr_Domu.Text, n.JK_TextBox_Nr_Lokalu.Text})
                                                                         n.JK_TextBox_Nazwa.Text = "Firma Nowa"
                                                                         n.JK_TextBox_Nr_Samochodu.Text = "WB 1"
                                                                         n.Button_Zapisz.PerformClick()
                                                                     End Sub)
                  Lista.Button_Edycja.PerformClick()
                  Assert.Equal("5250000001", Lista._NIP)
                  Assert.Equal({"!NIEOKREŚLONY!", "Firma Nowa", "Inna firma"}, Kolumna(Lista.DGV_Knt, "Nazwa"))
                  ' The NIP still maps to a single row with the original id, and the vehicle
                  ' number is stored as an attribute of that same id.
                  Assert.Equal(Firma, Sql("select Knt_KntId from cdn.Kontrahenci where Knt_NIP = '5250000001'").Rows.Cast(Of DataRow).Single()(0))
                  Assert.Equal("WB 1", Sql("select KnA_WartoscTxt from cdn.KntAtrybuty where KnA_PodmiotId = @p0", Firma).Rows(0)(0))

                  ' Add from a list that a filter left empty: the new customer's NIP comes back.
                  Lista.TextBox_Szukaj.Text = "brak"
                  Lista.Button_Filtruj.PerformClick()
                  Assert.Equal(0, Lista.DGV_Knt.SelectedCells.Count)
                  Gdy_Otwarte(Function(x) TypeOf x Is Form_Nowy_KNT, Sub(x)
                                                                         Dim n = CType(x, Form_Nowy_KNT)
                                                                         Assert.Equal("", n.JK_TextBox_NIP.Text)
                                                                         n.JK_TextBox_NIP.Text = "7010000003"
                                                                         n.JK_TextBox_Nazwa.Text = "Nowa firma"
                                                                         n.Button_Zapisz.PerformClick()
                                                                     End Sub)
                  Lista.Button_Dodaj.PerformClick()
                  ' The list closes with OK and exposes the new customer's NIP in _NIP.
                  Assert.Equal(DialogResult.OK, Lista.DialogResult)
                  Assert.Equal("7010000003", Lista._NIP)
              End Sub)
    End Sub

    <Fact>
    Public Sub Nowy_kontrahent_z_rejestru_GUS_znajduje_sie_po_NIP()
        Na_UI(Sub()
                  Okno_Glowne()
                  ' The register file holds one semicolon-separated line: NIP, name, postcode,
                  ' city, street, house number and flat number, in the order the asserts below
                  ' read them. Its path is saved under the GUS setting before the form is opened.
                  Dim Rejestr = Path.Combine(Katalog, "gus.txt")
                  File.WriteAllLines(Rejestr, {"7010000001;Stacja Testowa Sp. z o.o.;00-950;Warszawa;Prosta;5;2"})
                  Rejestr_ZapiszPath("GUS", "Plik rejestru", Rejestr, False)
                  Dim Komunikaty As New List(Of String)
                  Dim n As New Form_Nowy_KNT
                  n.Show()
                  Zamknij_Komunikat(Komunikaty)
                  n.JK_TextBox_NIP.Text = "7010000001"
                  ' Saving with only a NIP filled in is refused with a required-fields message at
                  ' index 0.
                  n.Button_Zapisz.PerformClick()
                  Assert.Contains("uzupełnij wymagane pola!", Komunikaty(0))

                  ' The GUS button fills all six name and address fields from the line whose NIP
                  ' matches.
                  n.Button_GUS.PerformClick()
                  Assert.Equal({"Stacja Testowa Sp. z o.o.", "00-950", "Warszawa", "Prosta", "5", "2"},
                               {n.JK_TextBox_Nazwa.Text, n.JK_TextBox_Kod_P.Text, n.JK_TextBox_Miasto.Text, n.JK_TextBox_Ulica.Text, n.JK_TextBox_Nr_Domu.Text, n.JK_TextBox_Nr_Lokalu.Text})
                  n.JK_TextBox_Nr_Samochodu.Text = "WX 777"
                  n.Button_Zapisz.PerformClick()
                  Assert.Equal(DialogResult.OK, n.DialogResult)
                  ' The query joins the customer, the attribute value and the attribute
                  ' definition. This shows the vehicle number is saved under the Nr_Samochodu
                  ' definition and linked to the new customer.
                  Assert.Equal("Stacja Testowa Sp. z o.o. Nr_Samochodu WX 777", Sql("select Knt_Nazwa1 || ' ' || DeA_Kod || ' ' || KnA_WartoscTxt from cdn.Kontrahenci join cdn.KntAtrybuty on KnA_PodmiotId = Knt_KntId join cdn.DefAtrybuty on DeA_DeAId = KnA_DeAId where Knt_NIP = '7010000001'").Rows(0)(0))
                  Dim z As New Form_Zaplac("7010000001", "", 10, True, False)
                  z.Show()
                  ' A flat number is shown after a slash, "Prosta 5 / 2", while FIRMA, which has
                  ' none, reads "Prosta 1".
                  Assert.Equal("Stacja Testowa Sp. z o.o." & vbNewLine & "00-950 Warszawa, Prosta 5 / 2", z.JK_TextBox_KNT.Text)

                  ' Not in the register: the fields are cleared; not a NIP: a warning.
                  n = New Form_Nowy_KNT
                  n.Show()
                  n.JK_TextBox_Nazwa.Text = "Stare dane"
                  ' A valid-looking NIP that is missing from the file clears the name typed
                  ' earlier and adds an error message at index 1.
                  n.JK_TextBox_NIP.Text = "7010000002"
                  Zamknij_Komunikat(Komunikaty)
                  n.Button_GUS.PerformClick()
                  Assert.Equal("", n.JK_TextBox_Nazwa.Text)
                  Assert.StartsWith("Błąd!", Komunikaty(1))
                  ' Five digits are rejected as not a NIP, which adds a third message.
                  n.JK_TextBox_NIP.Text = "70100"
                  Zamknij_Komunikat(Komunikaty)
                  n.Button_GUS.PerformClick()
                  Assert.Contains("Niepoprawny numer NIP!", Komunikaty(2))
              End Sub)
    End Sub
End Class
