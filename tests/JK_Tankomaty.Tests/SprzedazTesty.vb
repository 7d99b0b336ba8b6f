''' <summary>
''' Drives the sale screen of the main window. Pending dispenser sales are shown as tiles, and
''' clicking a tile adds its sale to the positions grid and updates the total. Goods from the list
''' can be added, edited and removed in the same grid. The invoice mode needs a tax number before
''' payment. Each test builds the same three tiles through Trzy_Kafelki before the window is shown,
''' then drives controls through PerformClick or protected event methods.
''' </summary>
Public Class SprzedazTesty
    ''' <summary>
    ''' Gives three tiles: T1 is 73.92 (12.34 × 5.99), T2 is 65.00 (10 × 6.5) and T3 is 119.80 (20 ×
    ''' 5.99). T1 and T3 share one product.
    ''' </summary>
    Private Function Trzy_Kafelki() As Form1
        Return Okno_Glowne(Sub()
                               Dim P95 = Dodaj_Towar("Plaiwo 95", "Benzyna 95", 5.99D, Nothing)
                               Dim P98 = Dodaj_Towar("Paliwo 98", "Benzyna 98", 6.5D, Nothing)
                               Dodaj_Tankowanie("T1", 1, 1, P95, 12.34D, 5.99D)
                               Dodaj_Tankowanie("T2", 2, 2, P98, 10D, 6.5D)
                               Dodaj_Tankowanie("T3", 3, 1, P95, 20D, 5.99D)
                           End Sub)
    End Function

    <Fact>
    Public Sub Kafelki_zaznaczaja_pozycje_i_licza_sume()
        Na_UI(Sub()
                  Dim f = Trzy_Kafelki()
                  Assert.Equal(3, f.FlowLayoutPanel1.Controls.Count)
                  Dim t1 = Kafelek(f, "T1")
                  Assert.Equal("Plaiwo 95", t1.Label_Nazwa_Paliwa.Text)
                  Assert.Equal("12,34", t1.Label_Ilosc.Text)
                  Assert.Equal("73,92", t1.Label_Wartosc.Text)

                  ' A click on a label inside the tile selects the tile just as a click on the
                  ' tile itself does.
                  Kliknij(t1.Label_Ilosc)
                  Kliknij(Kafelek(f, "T2"))
                  Assert.Equal({"T1", "T2"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Guid"))
                  ' The grid keeps quantities as Double, not Decimal.
                  Assert.Equal(New Object() {12.34, 10.0}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Ilosc"))
                  Assert.Equal("Paliwo 98", f.DGV_Pozycje.Rows(1).Cells("DGV_Pozycje_Towar").Value)
                  Assert.Equal("2", f.DGV_Pozycje.Rows(1).Cells("DGV_Pozycje_Dystrybutor").Value.ToString)
                  ' The total is 73.92 + 65.00 = 138.92.
                  Assert.Equal("138,92", f.Label_Kwota_Razem.Text.Trim)
                  ' The tile's selection state is held as a Boolean in the marker's Tag.
                  Assert.True(t1.PictureBox_Zaznaczony.Tag)

                  ' A second click, here on another child of the tile, deselects it and removes
                  ' only its row, so the total drops to T2's 65.00.
                  Kliknij(t1.PictureBox_Nr_Tankomatu)
                  Assert.Equal({"T2"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Guid"))
                  Assert.False(t1.PictureBox_Zaznaczony.Tag)
                  Assert.Equal("65,00", f.Label_Kwota_Razem.Text.Trim)

                  ' The tiles take 4, 3 or 2 to a row of the panel, at least 275 wide.
                  For Each Szerokosc In {1400, 700}
                      f.Width = Szerokosc
                      Application.DoEvents()
                      ' The tiles share the panel's client width, so a visible vertical scrollbar
                      ' is subtracted.
                      Dim p = f.FlowLayoutPanel1.Width - If(f.FlowLayoutPanel1.VerticalScroll.Visible, SystemInformation.VerticalScrollBarWidth, 0)
                      ' This takes the first width of at least 275, with 7 px taken from each
                      ' share. For a 1000 px panel, 1000\4-7 = 243 is too narrow, so 1000\3-7 =
                      ' 326 is used.
                      Dim Oczekiwana = {p \ 4 - 7, p \ 3 - 7, p \ 2 - 7, 275}.First(Function(w) w > 275 OrElse w = 275)
                      Assert.All(f.FlowLayoutPanel1.Controls.Cast(Of Control), Sub(c) Assert.Equal(Oczekiwana, c.Width))
                  Next
              End Sub)
    End Sub

    <Fact>
    Public Sub Towary_dodawane_tylko_z_zapasem_z_edycja_ilosci_i_kasowaniem()
        Na_UI(Sub()
                  Dim f = Trzy_Kafelki()
                  Dodaj_Towar("AAA", "Olej", 25.5D, 5D)
                  Dodaj_Towar("ZZZ", "Brak", 3D, 0D)
                  ' Shows goods without stock too, so ZZZ appears in the list.
                  f.CheckBox1.Checked = True
                  Kliknij(Kafelek(f, "T1"))

                  f.DGV_Towary.CurrentCell = f.DGV_Towary.Rows(Kolumna(f.DGV_Towary, "Towar").IndexOf("ZZZ")).Cells("Towar")
                  ' ZZZ has zero stock, so it is not added and the grid keeps only T1's row.
                  f.Button_Dodaj_Towar_do_Dokumentu.PerformClick()
                  Assert.Equal(1, f.DGV_Pozycje.Rows.Count)
                  f.DGV_Towary.CurrentCell = f.DGV_Towary.Rows(Kolumna(f.DGV_Towary, "Towar").IndexOf("AAA")).Cells("Towar")
                  Wywolaj(f.DGV_Towary, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, f.DGV_Towary.CurrentCell.RowIndex))
                  Assert.Equal(2, f.DGV_Pozycje.Rows.Count)
                  Dim Wiersz = f.DGV_Pozycje.Rows(1)
                  Assert.Null(Wiersz.Cells("DGV_Pozycje_Guid").Value)
                  ' A goods row has no Guid, and its name cell holds the code and the name on two
                  ' lines. The total is 73.92 + 25.50 = 99.42.
                  Assert.Equal("AAA" & vbCrLf & "Olej", Wiersz.Cells("DGV_Pozycje_Towar").Value)
                  Assert.Equal("99,42", f.Label_Kwota_Razem.Text.Trim)

                  f.DGV_Pozycje.CurrentCell = Wiersz.Cells("DGV_Pozycje_Ilosc")
                  ' Mono's grid won't open an editor in a column that is ReadOnly, even where the cell is not:
                  ' the typed value goes in as the editor would put it, and the grid's end of edit follows.
                  Assert.False(Wiersz.Cells("DGV_Pozycje_Ilosc").ReadOnly)
                  Wiersz.Cells("DGV_Pozycje_Ilosc").Value = "2,5"
                  Wywolaj(f.DGV_Pozycje, "OnCellEndEdit", New DataGridViewCellEventArgs(Wiersz.Cells("DGV_Pozycje_Ilosc").ColumnIndex, 1))
                  ' The quantity is stored back as text with two decimals, and the row value is
                  ' 2.5 × 25.5 = 63.75. The total becomes 73.92 + 63.75 = 137.67.
                  Assert.Equal("2,50", Wiersz.Cells("DGV_Pozycje_Ilosc").Value)
                  Assert.Equal(63.75, Wiersz.Cells("DGV_Pozycje_Wartosc").Value)
                  Assert.Equal("137,67", f.Label_Kwota_Razem.Text.Trim)

                  Dim Kasuj = f.DGV_Pozycje.Columns("DGV_Pozycje_Kasuj").Index
                  ' Row 0 is T1's sale. Deleting it also deselects its tile.
                  Wywolaj(f.DGV_Pozycje, "OnCellContentClick", New DataGridViewCellEventArgs(Kasuj, 0))
                  Assert.Equal({"AAA" & vbCrLf & "Olej"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Towar"))
                  Assert.False(Kafelek(f, "T1").PictureBox_Zaznaczony.Tag)
                  Assert.Equal("63,75", f.Label_Kwota_Razem.Text.Trim)
              End Sub)
    End Sub

    <Fact>
    Public Sub Faktura_wymaga_NIP_a_Anuluj_wraca_do_paragonu()
        Na_UI(Sub()
                  Dim f = Trzy_Kafelki()
                  ' In invoice mode, cash and card stay off until a tax number is entered, and the
                  ' car number field opens.
                  f.Button_Faktura.PerformClick()
                  Assert.False(f.Button_Gotowka.Enabled)
                  Assert.False(f.Button_Karta.Enabled)
                  Assert.True(f.JK_TextBox_NIP.Czy_Wartosc_Wymagana)
                  Assert.True(f.JK_TextBox_NIP.Validated_PictureBox_Visible)
                  Assert.True(f.TextBox_NrSamochodu.Enabled)

                  f.JK_TextBox_NIP.Text = "123456789"
                  ' Validation is raised on the inner text box, as leaving the field would raise
                  ' it.
                  Wywolaj(f.JK_TextBox_NIP.TextBox, "OnValidating", New ComponentModel.CancelEventArgs)
                  Assert.True(f.Button_Gotowka.Enabled)
                  Assert.True(f.JK_TextBox_NIP.Validated_PictureBox_Visible)
                  f.JK_TextBox_NIP.Text = "1234567890"
                  Wywolaj(f.JK_TextBox_NIP.TextBox, "OnValidating", New ComponentModel.CancelEventArgs)
                  Assert.False(f.JK_TextBox_NIP.Validated_PictureBox_Visible)

                  f.Button_Kasuj_NIP.PerformClick()
                  Assert.Equal("", f.JK_TextBox_NIP.Text)
                  Assert.False(f.Button_Karta.Enabled)
                  Assert.True(f.JK_TextBox_NIP.Validated_PictureBox_Visible)

                  f.TextBox_NrSamochodu.Text = "WA 12345"
                  f.Button_Kasuj_NrSamochodu.PerformClick()
                  Assert.Equal("", f.TextBox_NrSamochodu.Text)

                  ' The number is set without validation, so the next steps check that Anuluj
                  ' clears it.
                  f.JK_TextBox_NIP.Text = "1234567890"
                  Kliknij(Kafelek(f, "T1"))
                  Kliknij(Kafelek(f, "T3"))
                  f.Button_Anuluj.PerformClick()
                  Assert.Equal(0, f.DGV_Pozycje.Rows.Count)
                  Assert.False(Kafelek(f, "T1").PictureBox_Zaznaczony.Tag)
                  Assert.False(Kafelek(f, "T3").PictureBox_Zaznaczony.Tag)
                  Assert.Equal("0,00", f.Label_Kwota_Razem.Text.Trim)
                  Assert.Equal("", f.JK_TextBox_NIP.Text)
                  Assert.True(f.Button_Gotowka.Enabled)
                  ' Anuluj brings back receipt mode: cash on, car number off, tax number not
                  ' required.
                  Assert.False(f.TextBox_NrSamochodu.Enabled)
                  Assert.False(f.JK_TextBox_NIP.Czy_Wartosc_Wymagana)
              End Sub)
    End Sub
End Class
