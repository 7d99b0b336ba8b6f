''' <summary>
''' Checks the program start against the database. The first start of the main window creates
''' dbo.JK_Tankomaty, stores a registry flag for the database and version, and adds default
''' settings. A second start with the flag present leaves the table alone, which the test shows by
''' dropping a column and seeing that it is not restored.
''' </summary>
Public Class StartTesty
    Private Function Kolumny() As List(Of String)
        ' Names come back in lower case because PostgreSQL folds unquoted identifiers.
        Return Sql("select column_name from information_schema.columns where table_schema = 'dbo' and table_name = 'jk_tankomaty' order by 1").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToList
    End Function

    <Fact>
    Public Sub Start_tworzy_tabele_raz_na_baze_i_wersje()
        Na_UI(Sub()
                  Okno_Glowne()
                  Assert.Equal({"jk_tankomaty_cena", "jk_tankomaty_dystrybutor", "jk_tankomaty_guid", "jk_tankomaty_id", "jk_tankomaty_id_produktu",
                                "jk_tankomaty_ilosc", "jk_tankomaty_towar", "jk_tankomaty_twrid", "jk_tankomaty_typ", "jk_tankomaty_wartosc"}, Kolumny())
                  Using k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Rejestr_Klucz & "\Aktualizacje tabel")
                      ' Exactly one flag is written, and its name carries the database name.
                      Dim Flaga = Assert.Single(k.GetValueNames())
                      Assert.StartsWith("Aktualizacja tabeli JK_Tankomaty [jk_erp_testy] ", Flaga)
                      Assert.Equal("Tak", k.GetValue(Flaga))
                  End Using
                  Assert.Equal("Plaiwo 95", Rejestr_Odczytaj("Kod produktu (95)", False))
                  Assert.Contains(MyApp_Par_Dodatkowe.Lista, Function(p) p.Nazwa = "Czy generować dokumenty do bufora" AndAlso p.Grupa = "Ustawienia HA")

                  ' Done once for this database and version: a second start leaves the table as it is.
                  Sql("alter table dbo.JK_Tankomaty drop column JK_Tankomaty_Towar")
                  ' Clearing the default instance makes the next call build a new Form1, so the
                  ' start runs again.
                  JK_Tankomaty.My.MyProject.Forms.Form1 = Nothing
                  Okno_Glowne()
                  Assert.DoesNotContain("jk_tankomaty_towar", Kolumny())
              End Sub)
    End Sub
End Class
