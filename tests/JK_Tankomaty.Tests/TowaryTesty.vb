''' <summary>
''' Checks the goods list on the main window. By default it shows only items with stock in warehouse
''' 1 up to today and a price. CheckBox1 shows every item. The text filter narrows the list by name,
''' and the clear button brings back the full list. New ERP items appear after a refresh.
''' </summary>
Public Class TowaryTesty
    <Fact>
    Public Sub Lista_towarow_pokazuje_zapas_i_cene_z_filtrem()
        Na_UI(Sub()
                  Dim f = Okno_Glowne(Sub()
                                          Dim Olej = Dodaj_Towar("AAA", "Olej silnikowy", 25.5D, 5D)
                                          Sql("update cdn.Towary set Twr_EAN = '590' where Twr_TwrId = @p0 returning 1", Olej)
                                          Sql("insert into cdn.TwrKody (TwK_TwrID, TwK_Kod) values (@p0, '111'), (@p0, '222') returning 1", Olej)
                                          Dodaj_Towar("BBB", "Bez zapasu", 3D, 0D)
                                          Dodaj_Towar("CCC", "Bez ceny", Nothing, 2D)
                                          Dodaj_Towar("DDD", "Zapas ujemny", 4D, -2D)
                                          Dim Jutro = Dodaj_Towar("EEE", "Dostawa jutro", 7D, Nothing)
                                          ' EEE's only stock is dated tomorrow or lies in
                                          ' warehouse 2, so it is hidden by default.
                                          Sql("insert into cdn.TwrZasoby (TwZ_TwrID, TwZ_MagID, TwZ_Data, TwZ_Ilosc) values (@p0, 1, current_date + 1, 4), (@p0, 2, current_date, 4) returning 1", Jutro)
                                      End Sub)
                  Assert.Equal({"AAA"}, Kolumna(f.DGV_Towary, "Towar"))
                  Assert.Equal(25.5D, CDec(f.DGV_Towary.Rows(0).Cells("Cena").Value))
                  Assert.Equal(5D, CDec(f.DGV_Towary.Rows(0).Cells("Dostepne").Value))
                  ' The EAN and the extra codes are joined into one cell.
                  Assert.Equal("590;111; 222", f.DGV_Towary.Rows(0).Cells("Eany").Value)

                  f.CheckBox1.Checked = True
                  Assert.Equal({"AAA", "BBB", "CCC", "DDD", "EEE"}, Kolumna(f.DGV_Towary, "Towar"))
                  ' Negative stock is shown as 0.
                  Assert.Equal(0D, CDec(f.DGV_Towary.Rows(3).Cells("Dostepne").Value))

                  ' The filter matches both names that contain "zapas", whatever their case.
                  f.TextBox2.Text = "zapas"
                  f.Button_Towary_Filtruj.PerformClick()
                  Assert.Equal({"BBB", "DDD"}, Kolumna(f.DGV_Towary, "Towar"))
                  f.Button_Towary_FiltrujKasuj.PerformClick()
                  Assert.Equal("", f.TextBox2.Text)
                  Assert.Equal(5, f.DGV_Towary.Rows.Count)

                  Dodaj_Towar("FFF", "Nowy", 1D, 1D)
                  f.CheckBox1.Checked = False
                  ' The refresh reloads the list, so FFF, which has stock and a price, now
                  ' appears.
                  f.Button_Odswiez.PerformClick()
                  Assert.Equal({"AAA", "FFF"}, Kolumna(f.DGV_Towary, "Towar"))
              End Sub)
    End Sub
End Class
