Imports System.IO

''' <summary>
''' Checks the import of KAS files from the incoming folder. Each file becomes a pending sale row in
''' dbo.JK_Tankomaty and a tile on the main window, and is then moved to the saved folder. Both
''' tests raise the polling timer's tick directly through Odczyt, so nothing waits for the real
''' interval. The second test shows that a file stays in the incoming folder, with no row written,
''' while its product is unknown or the archive folder is missing, and that it is read again on a
''' later tick.
''' </summary>
Public Class KasTesty
    Private Sub Plik(Nazwa As String)
        File.WriteAllText(Path.Combine(Katalog, "Nowe", Nazwa), "")
    End Sub

    Private Sub Odczyt(f As Form1)
        Wywolaj(f.Timer_Odczyt_Plikow_KAS, "OnTick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Pliki_KAS_staja_sie_kafelkami_i_ida_do_archiwum()
        Na_UI(Sub()
                  ' This is saved before the window opens, so the window starts its KAS timer at 7
                  ' s (7000 ms); the setup turns polling off.
                  Rejestr_Zapisz("Co ile sekund sprawdzać pliki KAS", "7", False)
                  Dim P95 As Integer, PON As Integer
                  Dim f = Okno_Glowne(Sub()
                                          ' The products are added before the window is shown, so
                                          ' the first load already finds them.
                                          P95 = Dodaj_Towar("Plaiwo 95", "Benzyna 95", 5.99D, Nothing)
                                          PON = Dodaj_Towar("Olej napędowy", "Diesel", 6.2D, Nothing)
                                      End Sub)
                  Assert.True(f.Timer_Odczyt_Plikow_KAS.Enabled)
                  Assert.Equal(7000, f.Timer_Odczyt_Plikow_KAS.Interval)
                  Assert.False(f.Timer_Odczyt_Plikow_TRS.Enabled)

                  ' The two files should give the rows asserted below: dispenser 1, product 1,
                  ' 12.34 at 5.99 and dispenser 2, product 3, 40 at 6.20.
                  Plik("0101001234xxxxxxx0599.kas")
                  Plik("0203004000xxxxxxx0620.kas")
                  Odczyt(f)

                  Dim Wiersze = Sql("select JK_Tankomaty_Typ, JK_Tankomaty_TwrID, JK_Tankomaty_ID_Produktu, JK_Tankomaty_Towar, JK_Tankomaty_Dystrybutor, JK_Tankomaty_Ilosc, JK_Tankomaty_Cena, JK_Tankomaty_Wartosc, JK_Tankomaty_Guid from dbo.JK_Tankomaty order by JK_Tankomaty_Dystrybutor").Rows
                  Assert.Equal(2, Wiersze.Count)
                  ' The value is the quantity times the price, rounded to cents: 12.34 × 5.99 =
                  ' 73.9166, which gives 73.92; on the next row 40 × 6.2 = 248.
                  Assert.Equal(New Object() {1, P95, 1, "Plaiwo 95", "1", 12.34D, 5.99D, 73.92D}, Wiersze(0).ItemArray.Take(8).ToArray)
                  Assert.Equal(New Object() {1, PON, 3, "Olej napędowy", "2", 40D, 6.2D, 248D}, Wiersze(1).ItemArray.Take(8).ToArray)
                  Assert.Empty(Directory.GetFiles(Path.Combine(Katalog, "Nowe")))
                  Assert.Equal(2, Directory.GetFiles(Path.Combine(Katalog, "Zapisane")).Length)

                  ' Tiles are looked up by control name, which is the row's Guid.
                  Dim t = Kafelek(f, Wiersze(0)("JK_Tankomaty_Guid"))
                  ' The labels show two decimals with a decimal comma.
                  Assert.Equal({"Plaiwo 95", "12,34", "5,99", "73,92"}, {t.Label_Nazwa_Paliwa.Text, t.Label_Ilosc.Text, t.Label_Cena.Text, t.Label_Wartosc.Text})
                  Assert.Equal(2, f.FlowLayoutPanel1.Controls.Count)
              End Sub)
    End Sub

    <Fact>
    Public Sub Plik_z_nieznanym_produktem_zostaje()
        Na_UI(Sub()
                  Dim f = Okno_Glowne()
                  Dim Komunikaty As New List(Of String)
                  Zamknij_Komunikat(Komunikaty)
                  Plik("0102001234xxxxxxx0599.kas")
                  Odczyt(f)
                  ' The file's product has no goods item in the ERP, so one message is raised and
                  ' nothing is stored.
                  Assert.Single(Komunikaty)
                  Assert.Equal(0, Sql("select * from dbo.JK_Tankomaty").Rows.Count)
                  Assert.Single(Directory.GetFiles(Path.Combine(Katalog, "Nowe")))
                  Assert.Equal(0, f.FlowLayoutPanel1.Controls.Count)

                  ' No archive folder: the row is taken back and the file read again once there is one.
                  File.Delete(Directory.GetFiles(Path.Combine(Katalog, "Nowe"))(0))
                  Dodaj_Towar("Plaiwo 95", "Benzyna 95", 5.99D, Nothing)
                  ' This folder does not exist yet, so the archive step cannot move the file.
                  Rejestr_Zapisz("Ścieżka do zapisanych plików KAS", Path.Combine(Katalog, "Archiwum"), False)
                  Plik("0101001234xxxxxxx0599.kas")
                  Zamknij_Komunikat(Komunikaty)
                  Odczyt(f)
                  Assert.Equal(2, Komunikaty.Count)
                  Assert.Equal(0, Sql("select * from dbo.JK_Tankomaty").Rows.Count)
                  Directory.CreateDirectory(Path.Combine(Katalog, "Archiwum"))
                  ' The file left in the incoming folder is read again now that the archive folder
                  ' exists.
                  Odczyt(f)
                  Assert.Equal(1, Sql("select * from dbo.JK_Tankomaty").Rows.Count)
                  Assert.Empty(Directory.GetFiles(Path.Combine(Katalog, "Nowe")))
              End Sub)
    End Sub
End Class
