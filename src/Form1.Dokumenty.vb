' Builds documents from this form's state and writes them through sessions of the CDN COM objects
' imported here. Dodaj_HA logs in when needed and opens a session. It creates a receipt or an
' invoice from the DGV_Pozycje rows and the payment form `pom`, then saves twice: first the items,
' then the payment events with the final buffer flag. Zakoncz_Dokument moves the finished rows
' into DGV_Zap and clears the form, and Dodaj_Raporty turns each MT940 statement for one database
' into a bank report. JK_OPT_Login and JK_OPT_Sesja are shared state, and a new session is taken
' for each document and each statement.
Imports JK_Bibliotekax_4.JK_Module_Optima
Imports JK_Bibliotekax_4.JK_Reduktor_Pamieci
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.JK_Struktury
Imports JK_Bibliotekax_4.Module_JK_Licencja
Imports JK_Bibliotekax_4.JK_Rejestry
Imports JK_Bibliotekax_4.Module_Form_Status

Partial Public Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

#Region " Dodawanie Dokumentu Optima "
    ''' <summary>
    ''' Returns False only when login fails; otherwise it returns True after both saves, and any
    ''' exception from the COM calls propagates to the caller. `pom` supplies the contractor NIPs,
    ''' the payment forms and their amounts.
    ''' </summary>
    Private Function Dodaj_HA(pom As Form_Zaplac) As Boolean
        Dim wynik As Boolean = False

        If JK_CDN_Logowanie_OPT_Czy_Zalogowano = False Then
            ' Logs in with the "KB;HA" modules; on failure it calls oo and returns False before
            ' any session is used.
            If JK_CDN_Logowanie_OPT("KB;HA", Nothing, New CDNBase.ApplicationClass, JK_OPT_Login, False, Nothing, False) = False Then
                Module_JK_Funkcje.oo()
                Return wynik
            End If
        End If
        ' Stworzenie sesji
        Dim Dokument As CDNHlmn.DokumentHaMag
        Dim Dokumenty As CDNHlmn.DokumentyHaMag
        Dim Podmioty As CDNHeal.Kontrahenci
        Dim Podmioty2 As CDNHeal.Kontrahenci
        Dim Numerator As OP_KASBOLib.Numerator
        Application.DoEvents()

        ' The fresh session is stored in the shared JK_OPT_Sesja, and every CreateObject and save
        ' below runs on it.
        JK_OPT_Sesja = JK_OPT_Login.CreateSession

        ' Stworzenie dokumentu
        Dokumenty = JK_OPT_Sesja.CreateObject("CDN.DokumentyHaMag")
        Dokument = Dokumenty.AddNew
        ' Rodzaj is the document type times 1000, so a receipt is 305/305000 and an invoice is
        ' 302/302000.
        If Typ_Dokumentu_Paragon = True Then
            Dokument.Rodzaj = 305000
            Dokument.TypDokumentu = 305
        Else
            Dokument.Rodzaj = 302000
            Dokument.TypDokumentu = 302
        End If


        ' Numerator
        Numerator = Dokument.Numerator

        If Typ_Dokumentu_Paragon = True Then
            ' The document definition is found by the symbol held in the registry, after trimming
            ' and upper-casing it. Apostrophes are doubled so the value stays inside the SQL
            ' string literal, so " pa " becomes 'PA'.
            Numerator.DefinicjaDokumentu = JK_OPT_Sesja.CreateObject("CDN.DefinicjeDokumentow").item("DDf_Symbol = '" & Rejestr_Odczytaj("Symbol dokumentu Paragon", False).ToString.Trim.ToUpper.Replace("'", "''") & "' ")
        Else
            Numerator.DefinicjaDokumentu = JK_OPT_Sesja.CreateObject("CDN.DefinicjeDokumentow").item("DDf_Symbol = '" & Rejestr_Odczytaj("Symbol dokumentu Faktura", False).ToString.Trim.ToUpper.Replace("'", "''") & "' ")
        End If
        Dokument.DataDok = Now
        '  Odnajdź właściciela z tabeli i przyporządkuj go do nagłówka dokumentu
        Podmioty = JK_OPT_Sesja.CreateObject("CDN.Kontrahenci", Nothing)
        ' The issuer and the recipient are looked up separately by the NIP typed in the payment
        ' form, each in its own Kontrahenci collection.
        Dokument.Podmiot = Podmioty(" Knt_NIP = '" & pom.JK_TextBox_Pod_NIP.Text.Replace("'", "''") & "' ")
        Podmioty2 = JK_OPT_Sesja.CreateObject("CDN.Kontrahenci", Nothing)
        Dokument.Odbiorca = Podmioty2(" Knt_NIP = '" & pom.JK_TextBox_Odb_NIP.Text.Replace("'", "''") & "' ")

        ' Płatności dokumentu
        Dokument.TypNB = 2
        ' The form of payment is matched by its exact name from Label_FPL1, and the same name is
        ' reused for the first payment event below.
        Dokument.FormaPlatnosci = JK_OPT_Sesja.CreateObject("CDN.FormyPlatnosci").Item("FPl_Nazwa='" & pom.Label_FPL1.Text.Replace("'", "''") & "'")

        ' Domyślne ustawienia dla dokumentu
        Dokument.MagazynZrodlowyID = CInt(Rejestr_Odczytaj("Numer ID magazynu towarów", False).ToString.Trim)
        ' The document stays in the buffer for the first save; its final buffer state is set just
        ' before the second save.
        Dokument.Bufor = 1

        Dim Atrybut
        ' The attribute is added only for a non-blank car number, and its code comes from the
        ' registry.
        If TextBox_NrSamochodu.Text.Trim <> "" Then
            Atrybut = Dokument.Atrybuty.AddNew()
            Atrybut.Kod = Rejestr_Odczytaj("Kod atrybutu dokumentu dla numeru samochodu", False).ToString.Trim
            Atrybut.Wartosc = TextBox_NrSamochodu.Text
        End If


        ' Załadowanie pozycji
        Dim Wiersz_Zapisu As DataGridViewRow
        Dim Pozycja_Zapisu As CDNHlmn.ElementHaMag
        For Each Wiersz_Zapisu In DGV_Pozycje.Rows
            Pozycja_Zapisu = Dokument.Elementy.AddNew
            ' Spaces are removed and dots become commas before CDbl, so "1 234.5" becomes
            ' "1234,5". That parses as 1234.5 under a culture with a decimal comma. Price gets the
            ' same treatment.
            Pozycja_Zapisu.Ilosc = CDbl(Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Ilosc)).Value.ToString.Replace(" ", "").Replace(".", ","))
            Pozycja_Zapisu.TowarID = Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_TwrID)).Value
            Pozycja_Zapisu.CenaT = CDbl(Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Cena)).Value.ToString.Replace(" ", "").Replace(".", ","))
        Next

        ' Zapis dokumentu
        JK_OPT_Sesja.save()

        ' After the first save, the payment collection is cleared and rebuilt from KB events. The
        ' first event always carries the cash amount under the Label_FPL1 form.
        Dokument.SkasujKolekcjePlatnosci()
        'zdarzenia kb
        Dim zd As OP_KASBOLib.ZdarzeniaKB = Dokument.ZdarzeniaKB
        Dim zdarzenie1 As OP_KASBOLib.ZdarzenieKBClass = zd.AddNew
        zdarzenie1.FormaPlatnosci = JK_OPT_Sesja.CreateObject("CDN.FormyPlatnosci").Item("FPl_Nazwa='" & pom.Label_FPL1.Text.Replace("'", "''") & "'")
        zdarzenie1.Kwota = pom.NumericUpDown_Gotowka.Value

        ' A second or third event is added only when its combo box is not blank and its amount is
        ' not zero. `And` evaluates both conditions.
        If pom.ComboBox_FPL1.Text.Trim <> "" And pom.NumericUpDown_Fpl1.Value <> 0 Then
            Dim zdarzenie2 As OP_KASBOLib.ZdarzenieKBClass = zd.AddNew
            zdarzenie2.FormaPlatnosci = JK_OPT_Sesja.CreateObject("CDN.FormyPlatnosci").Item("FPl_Nazwa='" & pom.ComboBox_FPL1.Text.Replace("'", "''") & "'")
            zdarzenie2.Kwota = pom.NumericUpDown_Fpl1.Value
        End If

        If pom.ComboBox_FPL2.Text.Trim <> "" And pom.NumericUpDown_Fpl2.Value <> 0 Then
            Dim zdarzenie3 As OP_KASBOLib.ZdarzenieKBClass = zd.AddNew
            zdarzenie3.FormaPlatnosci = JK_OPT_Sesja.CreateObject("CDN.FormyPlatnosci").Item("FPl_Nazwa='" & pom.ComboBox_FPL2.Text.Replace("'", "''") & "'")
            zdarzenie3.Kwota = pom.NumericUpDown_Fpl2.Value
        End If
        ' "TAK" in the registry (any case, trimmed) leaves the document in the buffer (1); any
        ' other value confirms it (0).
        Dokument.Bufor = IIf(Rejestr_Odczytaj("Czy generować dokumenty do bufora", False).ToString.Trim.ToUpper = "TAK", 1, 0)

        JK_OPT_Sesja.save()

        ' The session is replaced after saving, so the next document does not reuse the objects of
        ' this one.
        JK_OPT_Sesja = JK_OPT_Login.CreateSession

        wynik = True

        Return wynik
    End Function
#End Region
    ''' <summary>
    ''' Cash and card differ only in the first argument, True for cash, and both pass the current
    ''' document type.
    ''' </summary>
    Private Sub Button_Gotowka_Click(sender As Object, e As EventArgs) Handles Button_Gotowka.Click
        WywolajZaplac(True, Typ_Dokumentu_Paragon)
    End Sub

    Private Sub Button_Karta_Click(sender As Object, e As EventArgs) Handles Button_Karta.Click
        WywolajZaplac(False, Typ_Dokumentu_Paragon)
    End Sub

#Region " Inne funkcje "
    ''' <summary>
    ''' Walks DGV_Pozycje backwards because RemoveAt shifts later indices. Each row is inserted at
    ''' the top of DGV_Zap, so rows A,B,C are inserted as C, then B, then A, and stay in the order
    ''' A,B,C on top.
    ''' </summary>
    Private Sub Zakoncz_Dokument()
        For i = DGV_Pozycje.Rows.Count - 1 To 0 Step -1
            Dim Wiersz_Zapisu As DataGridViewRow = DGV_Pozycje.Rows(i)
            Dim j As Integer = 0 : DGV_Zap.Rows.Insert(j, 1)

            DGV_Zap.Rows(j).Cells(NameOf(DGV_Zap_Guid)).Value = Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Guid)).Value
            DGV_Zap.Rows(j).Cells(NameOf(DGV_Zap_TwrID)).Value = Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_TwrID)).Value
            DGV_Zap.Rows(j).Cells(NameOf(DGV_Zap_Dystrybutor)).Value = Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Dystrybutor)).Value
            DGV_Zap.Rows(j).Cells(NameOf(DGV_Zap_Towar)).Value = Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Towar)).Value
            DGV_Zap.Rows(j).Cells(NameOf(DGV_Zap_Ilosc)).Value = Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Ilosc)).Value
            DGV_Zap.Rows(j).Cells(NameOf(DGV_Zap_Cena)).Value = Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Cena)).Value
            DGV_Zap.Rows(j).Cells(NameOf(DGV_Zap_Wartosc)).Value = Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Wartosc)).Value

            'usuwam tanko z panelu
            For Each ct As Tankomat1 In FlowLayoutPanel1.Controls
                If Wiersz_Zapisu.Cells(NameOf(DGV_Pozycje_Guid)).Value = ct.Name Then
                    ct.Dispose()
                    Exit For
                End If
            Next
            DGV_Pozycje.Rows.RemoveAt(i)
        Next

        ' Resets the total and the NIP field, then runs Button_Paragon's click handler through
        ' PerformClick.
        Label_Kwota_Razem.Text = "0,00"
        JK_TextBox_NIP.Text = ""
        JK_TextBox_NIP.Validated_PictureBox_Visible = False
        If DGV_Pozycje.Rows.Count > 0 Then DGV_Pozycje.FirstDisplayedCell = DGV_Pozycje.Rows(0).Cells(0)
        DGV_Pozycje.ClearSelection()

        Button_Paragon.PerformClick()

    End Sub

    Private Sub Zapisz_PLIK()
        Me.Enabled = False
        Me.Enabled = True
    End Sub

#End Region

    ''' <summary>
    ''' Statements for the given database name come from Dokumenty_MT940_Wyciagi. Each one is
    ''' handled in its own session and its own Try, so a failing statement is logged and the loop
    ''' continues.
    ''' </summary>
    Public Sub Dodaj_Raporty(pom_Baza As String)
        Dim Raport As OP_KASBOLib.RaportKBClass
        Dim Ilosc_Wyciagow As Integer = Dokumenty_MT940_Wyciagi.Oddaj_Wyciagi_per_Nazwa_Bazy_CDN(pom_Baza).Lenght()

        If Ilosc_Wyciagow > 0 Then
            ' The "#C", "#S" and "#Z" prefixes are passed as they stand to Form_Status_Dodaj_Opis,
            ' which uses the start of the text.
            Form_Status_Dodaj_Opis(IIf(_Czy_Wersja_Demo, "#C", "") _
                                       & "Liczba wyciągów do przeniesienia: " & Ilosc_Wyciagow _
                                       & IIf(_Czy_Wersja_Demo, " - wersja DEMO przenosi 1 wyciąg oraz max 10 pozycji.", ""), False, "", False, False)
            Dim i As Integer = 0
            For Each Wyciag As JK_MT940_Wyciagi_Class.JK_MT940_Wyciag In Dokumenty_MT940_Wyciagi.Oddaj_Wyciagi_per_Nazwa_Bazy_CDN(pom_Baza).Wyciagi
                i += 1

                Try
                    ' Data_Wyciagu is read as yyMMdd and shown with "20" put in front of the year.
                    ' Mid(…, 4) drops the first three characters of the account number.
                    Form_Status_Dodaj_Opis("(" & i & " z " & Ilosc_Wyciagow & " ) Generuję raport dla wyciągu (" & Mid(Wyciag.Numer_Rachunku, 4) & ") nr: " & Wyciag.Numer_Wyciągu & " z dnia: 20" & Mid(Wyciag.Data_Wyciagu, 1, 2) & "-" & Mid(Wyciag.Data_Wyciagu, 3, 2) & "-" & Mid(Wyciag.Data_Wyciagu, 5, 2), False, "", False, False)
                    TSL_Status.Text = "(" & i & " z " & Ilosc_Wyciagow & " ) Generuję raport dla wyciągu nr: " & Wyciag.Numer_Wyciągu & " z dnia: 20" & Mid(Wyciag.Data_Wyciagu, 1, 2) & "-" & Mid(Wyciag.Data_Wyciagu, 3, 2) & "-" & Mid(Wyciag.Data_Wyciagu, 5, 2)
                    My.Application.DoEvents()

                    JK_OPT_Sesja = JK_OPT_Login.CreateSession

                    ' The stored account number is compared with its dashes and spaces removed,
                    ' against the trimmed statement number.
                    Dim Rachunek = JK_OPT_Sesja.CreateObject("CDN.Rachunki").Item("replace(replace(BRa_RachunekNr,'-',''),' ','') = '" & Wyciag.Numer_Rachunku.Trim.Replace("'", "''") & "'")

                    Raport = JK_OPT_Sesja.CreateObject("CDN.RaportyKB").AddNew

                    Raport.Rachunek = Rachunek
                    ' ParseExact with a Nothing provider uses the current culture. A date that is
                    ' not six digits in yyMMdd form throws, and the Catch below logs it.
                    Raport.DataOtw = Date.ParseExact(Wyciag.Data_Wyciagu, "yyMMdd", Nothing)
                    Raport.NumerObcy = Wyciag.Numer_Wyciągu
                    Raport.DataZam = Date.ParseExact(Wyciag.Data_Wyciagu, "yyMMdd", Nothing)
                    Raport.Zamkniety = 0

                    ' The empty report is saved first. Statements without positions keep just that
                    ' report, and the others get their entries from Dodaj_Zapisy and a second
                    ' save.
                    JK_OPT_Sesja.Save()
                    If Wyciag.Pozycje.Length > 0 Then
                        Dodaj_Zapisy(Wyciag, Raport)
                        Form_Status_Dodaj_Opis("#SZapisuję wyciąg do bazy...", False, "", False, False)
                        TSL_Status.Text = "Zapisuję wyciąg do bazy..."
                        JK_OPT_Sesja.Save()
                        Form_Status_Dodaj_Opis("#ZZapisano wyciąg do bazy.", False, "", False, False)
                        TSL_Status.Text = "Zapisano wyciąg do bazy."

                        JK_Redukuj_Pamiec()
                        Module_JK_Funkcje.oo()
                    End If
                    Module_JK_Funkcje.oo()

                Catch ex As Exception
                    ' The inner exception's message is added to the log only when one exists.
                    If IsNothing(ex.InnerException) = False Then Form_Status_Dodaj_Opis("#CBłąd generowania raportu! " & vbNewLine & ex.Message & vbNewLine & ex.InnerException.Message, False, "", False, False)
                    If IsNothing(ex.InnerException) = True Then Form_Status_Dodaj_Opis("#CBłąd generowania raportu! " & vbNewLine & ex.Message, False, "", False, False)
                End Try
                ' In the demo version the loop stops after the first statement, whether it
                ' succeeded or failed.
                If _Czy_Wersja_Demo = True Then Exit For
            Next
            If _Czy_Wersja_Demo = True Then Form_Status_Dodaj_Opis("#CWersja DEMO przenosi 1 wyciąg oraz max 10 pozycji.", False, "", False, False)

            My.Application.DoEvents()

        End If

        ' The status label is cleared whether or not any statements were found.
        TSL_Status.Visible = True
        TSL_Status.Text = ""

    End Sub
End Class
