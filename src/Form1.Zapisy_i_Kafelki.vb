' Holds part of the main form: it turns bank statement entries into records of a cash/bank report,
' sizes the dispenser tiles, switches between receipt and invoice with the tax ID check, and
' clears the current selection. Dodaj_Zapisy walks every element of every statement position, adds
' one report record per element and fills in its counterparty from the account number.
' Wczytaj_Tankomaty creates one Tankomat1 tile per dispenser row, named by its Guid, then calls
' Resize_Totalizatory. Button_Anuluj_Click finds tiles through that Guid in DGV_Pozycje rows. The
' NIP handlers and the payment buttons depend on the Typ_Dokumentu_Paragon flag, which the receipt
' and invoice buttons set.
Imports JK_Bibliotekax_4.JK_Funkcje_Graficzne
Imports JK_Bibliotekax_4.JK_Konwersja
Imports System.Runtime.InteropServices
Imports JK_Bibliotekax_4.JK_Module1
Imports JK_Bibliotekax_4.JK_Rejestry
Imports JK_Bibliotekax_4.JK_Colors
Imports JK_Bibliotekax_4.JK_Wysrodkowania
Imports JK_Bibliotekax_4.JK_Formatowanie_MAX_length_WinForms
Imports JK_Bibliotekax_4.JK_Structures
Imports JK_Bibliotekax_4.JK_Timer_Funkcje
Imports JK_Bibliotekax_4.JK_Form_Status_User_Control
Imports JK_Bibliotekax_4.JK_Listview_Funkcje
Imports JK_Bibliotekax_4.JK_DataGridView_Funkcje
Imports JK_Bibliotekax_4.JK_Struktury
Imports JK_Bibliotekax_4.JK_BAZA_Definicje
Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Tankomaty.Klasy_do_JK_Tankomaty
Imports JK_Bibliotekax_4.JK_Funkcje_Alarmy
Imports JK_Bibliotekax_4.JK_Funkcje_Logowanie
Imports JK_Bibliotekax_4.JK_Funkcje_Logowanie.JK_Funkcje_Logowanie
Imports JK_Bibliotekax_4.JK_Funkcje_Zliczanie.JK_Funkcje_Zliczanie
Imports JK_Bibliotekax_4.JK_Struktury.JK_MT940_Wyciagi_Class
Imports JK_Bibliotekax_4.JK_MT940_Class.JK_MT940_Funkcje
Imports OP_KASBOLib
Imports JK_Bibliotekax_4.JK_DateTimePicker
Imports JK_Bibliotekax_4.Module_Form_Status
Imports JK_Bibliotekax_4.JK_Module_Optima
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.Module_JK_Licencja

Partial Public Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    ''' <summary>
    ''' Adds report records to RaportKB, one for each element of each statement position, and
    ''' reports progress on both the status form and TSL_Status; an empty Pozycje array does
    ''' nothing.
    ''' </summary>
    Private Sub Dodaj_Zapisy(ByVal pom_Wyciag As JK_MT940_Wyciag, ByRef RaportKB As OP_KASBOLib.RaportKBClass)
        Dim PlusSymbol_DL As Object
        Dim MinusSymbol_DL As Object
        Dim ilosc_zrobionych_zapisow As Integer = 0

        If pom_Wyciag.Pozycje.Length > 0 Then
            Form_Status_Dodaj_Opis("Liczba zapisów do przeniesienia: " & pom_Wyciag.Pozycje.Length, False)
            ilosc_zrobionych_zapisow = 0
            ' Both document definitions are looked up once per statement from the registry
            ' symbols, trimmed and upper-cased, before the loop starts; the direction of each
            ' element picks which one a record uses.
            PlusSymbol_DL = JK_OPT_Sesja.CreateObject("CDN.DefinicjeDokumentow").Item("DDf_Symbol='" & (Rejestr_Odczytaj("Symbol dokumentu przychodowego", False)).ToString().Trim().ToUpper() & "'")
            MinusSymbol_DL = JK_OPT_Sesja.CreateObject("CDN.DefinicjeDokumentow").Item("DDf_Symbol='" & (Rejestr_Odczytaj("Symbol dokumentu rozchodowego", False)).ToString().Trim().ToUpper() & "'")
            Try
                Dim element As JK_MT940_Pozycja
                ' The total counts elements, not positions, so the progress text is per record:
                ' positions with 2, 1 and 4 elements give 7, and the fifth record shows "(5 z 7
                ' )".
                Dim ilosc_elementow As Integer = pom_Wyciag.Pozycje.Sum(Function(p) p.Elementy.Length)
                For Each element In pom_Wyciag.Pozycje
                    Dim element_J As JK_MT940_Pozycja_Element
                    For Each element_J In element.Elementy
                        ilosc_zrobionych_zapisow += 1
                        Form_Status_Dodaj_Opis("(" & ilosc_zrobionych_zapisow & " z " & ilosc_elementow & " ) Generuję zapisy dla raportu " & RaportKB.Name & " numer wyciągu " & RaportKB.NumerObcy, False)
                        TSL_Status.Text = "(" & ilosc_zrobionych_zapisow & " z " & ilosc_elementow & " ) Generuję zapisy dla raportu " & RaportKB.Name & " numer wyciągu " & RaportKB.NumerObcy
                        ' Lets the form repaint the status text during a long loop, so other UI
                        ' events can also run here.
                        My.Application.DoEvents()

                        ' The new record takes its bank account and document date from the report
                        ' itself, not from the statement element.
                        Dim zapis As ZapisKB = RaportKB.ZapisyKB.AddNew
                        zapis.Rachunek = RaportKB.Rachunek
                        zapis.DefinicjaDokumentu = IIf((element_J.Kierunek = JK_MT940_Pozycja_Element.Kierunek_Kwoty.Plus), PlusSymbol_DL, MinusSymbol_DL)
                        zapis.DataDok = RaportKB.DataOtw
                        Dim Rachunek_Kontrahenta As String = element_J.Rachunek_Klienta.Trim()

                        ' Apostrophes in the account are doubled so the value stays inside the
                        ' N'...' literal; the query runs even when the account is empty, though
                        ' its result is then unused.
                        Dim tabKontrah As DataTable = Tabela_Select("SPL_PodmiotID, SPL_PodmiotTyp, SPL_RachunekNr0", "CDN.SchematPlatnosci", "  ( SPL_RachunekNr0  = N'" & Rachunek_Kontrahenta.Replace("'", "''") & "')")

                        ' With an empty account no counterparty or description is set, but
                        ' direction and amount below are still filled in.
                        If Rachunek_Kontrahenta.Trim <> "" Then
                            Try
                                ' The filter matches only when the schema row's subject type is 1;
                                ' with no schema row, Rows(0) throws and control moves to the
                                ' employee lookup.
                                zapis.Podmiot = JK_OPT_Sesja.CreateObject("CDN.Kontrahenci").Item(" 1 = " & tabKontrah.Rows(0)("SPL_PodmiotTyp") & " and  Knt_kntID = " & tabKontrah.Rows(0)("SPL_PodmiotID"))
                                zapis.RachunekNr = tabKontrah.Rows(0)("SPL_RachunekNr0")

                                zapis.Opis = element_J.Dodatkowy_opis.Trim()
                                Form_Status_Dodaj_Opis_Debug("#N     znaleziony kontrahent: [" & zapis.Podmiot.Akronim & "] " & zapis.Podmiot.Nazwa1)
                            Catch ex As Exception
                                Try
                                    ' Second attempt treats the schema row as an employee contract
                                    ' (subject type 3) and resolves it to the employee's contract
                                    ' history entry, marking the source type as 3 to match.
                                    Dim tabPracEtat As DataTable = Tabela_Select("PRE_PraId", "CDN.PracEtaty", "( 3 = " & tabKontrah.Rows(0)("SPL_PodmiotTyp") & " and  PRE_PreId = " & tabKontrah.Rows(0)("SPL_PodmiotID") & ")")
                                    Dim pracownik As CDNPrac.Pracownik = JK_OPT_Sesja.CreateObject("CDN.Pracownicy").Item("Pra_PraId = " & tabPracEtat.Rows(0)("PRE_PraId"))
                                    Dim Etat_Pracownika As Object = pracownik.Historia("Pre_dataDo = '2999-12-31'")
                                    zapis.PodTypZrodla = 3
                                    zapis.Podmiot = Etat_Pracownika

                                    zapis.Opis = element_J.Dodatkowy_opis.Trim()
                                    Form_Status_Dodaj_Opis_Debug("#R     znaleziony pracownik: [" & zapis.Podmiot.Akronim & "] " & zapis.Podmiot.Nazwa1)
                                Catch ex2 As Exception
                                    ' Last fallback: the record is bound to contractor ID 1, and
                                    ' its description is built from the first one or two
                                    ' transaction description lines, joined by a new line, or else
                                    ' from the additional description.
                                    Form_Status_Dodaj_Opis("#PBrak podmiotu z rachunkiem: " & Rachunek_Kontrahenta & " zostanie użyty kontrahent !NIEOKREŚLONY!", False)
                                    zapis.Podmiot = JK_OPT_Sesja.CreateObject("CDN.Kontrahenci").Item("Knt_kntID = 1 ")
                                    If Not IsNothing(element_J.Opis_Tranzakcji) AndAlso element_J.Opis_Tranzakcji.Length > 0 Then
                                        zapis.Opis = element_J.Opis_Tranzakcji(0).Trim()
                                        If element_J.Opis_Tranzakcji.Length > 1 Then
                                            zapis.Opis = zapis.Opis & vbNewLine & element_J.Opis_Tranzakcji(1).Trim()
                                        End If
                                    Else
                                        zapis.Opis = element_J.Dodatkowy_opis.Trim()
                                    End If
                                End Try
                            End Try
                            oo()
                        End If

                        zapis.Kierunek = element_J.Kierunek
                        ' The amount passes through Double before becoming Decimal, so it gets
                        ' Double precision.
                        zapis.KwotaKierunkowa = New Decimal(CDbl(element_J.Kwota))
                        ' In demo mode the loops end once the running count over the whole
                        ' statement reaches 10.
                        If _Czy_Wersja_Demo And ilosc_zrobionych_zapisow >= 10 Then
                            Exit For
                        End If
                    Next
                    ' The inner Exit For leaves only the element loop, so this second check is
                    ' needed to stop the position loop too; with positions of 6 and 8 elements,
                    ' generation stops after the 4th element of the second one.
                    If _Czy_Wersja_Demo And ilosc_zrobionych_zapisow >= 10 Then Exit For
                Next
            Catch ex As Exception
                ' Any exception ends generation for the rest of the statement; the message adds
                ' the inner exception text when there is one.
                If Not IsNothing(ex.InnerException) Then
                    Form_Status_Dodaj_Opis("#CBłąd generowania zapisu! " & vbNewLine & ex.Message & vbNewLine & ex.InnerException.Message)
                Else
                    Form_Status_Dodaj_Opis("#CBłąd generowania zapisu! " & vbNewLine & ex.Message)
                End If
            End Try
            My.Application.DoEvents()
        End If
    End Sub

    Private Sub FlowLayoutPanel1_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FlowLayoutPanel1.SizeChanged
        Resize_Totalizatory()
    End Sub

    ''' <summary>
    ''' Gives every tile the same width, choosing the most columns (4, then 3, then 2) that keep a
    ''' tile wider than 275 pixels, with 7 pixels and any visible vertical scroll bar width taken
    ''' off each tile.
    ''' </summary>
    Private Sub Resize_Totalizatory()
        Dim pom_Zasobnik_szerokoscScrolla As Integer = 0
        'Jeżeli Flow layout Visible scrool true ( scroll pionowy jest widoczny )
        If Me.FlowLayoutPanel1.VerticalScroll.Visible Then pom_Zasobnik_szerokoscScrolla = SystemInformation.VerticalScrollBarWidth()
        Dim element As Control
        For Each element In Me.FlowLayoutPanel1.Controls
            ' Example without a scroll bar: width 1200 gives 300 - 7 = 293 for four columns; width
            ' 1000 fails at four (243) and gives 333 - 7 = 326 for three; width 500 fails every
            ' test and falls back to 275.
            If ((Me.FlowLayoutPanel1.Width \ 4) - 7 - pom_Zasobnik_szerokoscScrolla) > 275 Then
                element.Width = ((Me.FlowLayoutPanel1.Width \ 4) - 7 - pom_Zasobnik_szerokoscScrolla)
            Else
                If ((Me.FlowLayoutPanel1.Width \ 3) - 7 - pom_Zasobnik_szerokoscScrolla) > 275 Then
                    element.Width = ((Me.FlowLayoutPanel1.Width \ 3) - 7 - pom_Zasobnik_szerokoscScrolla)
                Else
                    If ((Me.FlowLayoutPanel1.Width \ 2) - 7 - pom_Zasobnik_szerokoscScrolla) > 275 Then
                        element.Width = ((Me.FlowLayoutPanel1.Width \ 2) - 7 - pom_Zasobnik_szerokoscScrolla)
                    Else
                        element.Width = 275
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub Button_Kasuj_NIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Kasuj_NIP.Click
        JK_TextBox_NIP.Text = ""
        ' After clearing, the text length is 0, so the marker shows only in invoice mode, where
        ' the tax ID has to be 10 characters.
        JK_TextBox_NIP.Validated_PictureBox_Visible = (Me.Typ_Dokumentu_Paragon = False And JK_TextBox_NIP.CurrentText.Trim().Length() <> 10)
    End Sub

    Private Sub JK_TextBox_NIP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles JK_TextBox_NIP.LostFocus
        ' Only turns the marker on when a non-blank value is not 10 characters long; it never
        ' hides it.
        If Me.JK_TextBox_NIP.Text.Trim() <> "" AndAlso Me.JK_TextBox_NIP.Text.Length() <> 10 Then
            JK_TextBox_NIP.Validated_PictureBox_Visible = True
        End If
    End Sub

    ''' <summary>
    ''' In invoice mode the cash and card buttons need a non-blank tax ID; in receipt mode both are
    ''' always enabled.
    ''' </summary>
    Private Sub JK_TextBox_NIP_TextBox_TextChanged_Event(ByVal e As EventArgs) Handles JK_TextBox_NIP.Event_TextBox_TextChanged
        If Me.Typ_Dokumentu_Paragon = False Then
            If Me.JK_TextBox_NIP.Text.Trim() = "" Then
                Me.Button_Gotowka.Enabled = False
                Me.Button_Karta.Enabled = False
            Else
                Me.Button_Gotowka.Enabled = True
                Me.Button_Karta.Enabled = True
            End If
        Else
            Me.Button_Gotowka.Enabled = True
            Me.Button_Karta.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Receipt mode: the tax ID is no longer required, its marker is hidden, and the vehicle number
    ''' is cleared and disabled.
    ''' </summary>
    Private Sub Button_Paragon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Paragon.Click
        Me.Button_Paragon.Image = My.Resources.Resources.CheckBox_Checked_16x16
        Me.Button_Faktura.Image = My.Resources.Resources.CheckBox_UnChecked_16x16
        Me.Button_Gotowka.Enabled = True
        Me.Button_Karta.Enabled = True
        Me.JK_TextBox_NIP.Czy_Wartosc_Wymagana = False
        Me.JK_TextBox_NIP.Validated_PictureBox_Visible = False
        Me.Typ_Dokumentu_Paragon = True
        Me.TextBox_NrSamochodu.Enabled = False
        TextBox_NrSamochodu.Text = ""
    End Sub

    ''' <summary>
    ''' Invoice mode: the payment buttons and the required flag depend on whether a tax ID is
    ''' already entered, and the marker shows unless it is 10 characters long.
    ''' </summary>
    Private Sub Button_Faktura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Faktura.Click
        Me.Button_Paragon.Image = My.Resources.Resources.CheckBox_UnChecked_16x16
        Me.Button_Faktura.Image = My.Resources.Resources.CheckBox_Checked_16x16
        If Me.JK_TextBox_NIP.Text.Trim() = "" Then
            Me.Button_Gotowka.Enabled = False
            Me.Button_Karta.Enabled = False
            Me.JK_TextBox_NIP.Czy_Wartosc_Wymagana = True
            Me.JK_TextBox_NIP.Validated_PictureBox_Visible = (Me.JK_TextBox_NIP.CurrentText.Trim().Length() <> 10)
        Else
            Me.Button_Gotowka.Enabled = True
            Me.Button_Karta.Enabled = True
            Me.JK_TextBox_NIP.Czy_Wartosc_Wymagana = False
            Me.JK_TextBox_NIP.Validated_PictureBox_Visible = (Me.JK_TextBox_NIP.CurrentText.Trim().Length() <> 10)
        End If
        Me.Typ_Dokumentu_Paragon = False
        Me.TextBox_NrSamochodu.Enabled = True
    End Sub

    Private Sub Button_Anuluj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Anuluj.Click
        ' Wyłączam wszystkie tankomaty
        Dim i As Integer
        ' Each selected grid row is matched to its tile by comparing the row's Guid cell with the
        ' tile Name set in Wczytaj_Tankomaty; the inner loop casts every panel control to
        ' Tankomat1.
        For i = 0 To Me.DGV_Pozycje.Rows.Count() - 1
            Dim wes_wiersz As DataGridViewRow = Me.DGV_Pozycje.Rows.Item(i)
            For Each element As Tankomat1 In Me.FlowLayoutPanel1.Controls
                If wes_wiersz.Cells("DGV_Pozycje_Guid").Value = element.Name Then
                    element.PictureBox_Zaznaczony.Image = My.Resources.Resources.Puste_32x32
                    ' The Tag on the selection picture holds the selected state as a Boolean;
                    ' False marks the tile as not selected.
                    element.PictureBox_Zaznaczony.Tag = False
                    element.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
                    Exit For
                End If
            Next
        Next
        ' Czyszczę zaznaczone
        Me.DGV_Pozycje.Rows.Clear()

        Me.JK_TextBox_NIP.Text = ""
        Me.JK_TextBox_NIP.Validated_PictureBox_Visible = False
        ' Clicking the receipt button resets the payment buttons, the tax ID requirement and the
        ' vehicle number, the same way a user click does.
        Me.Button_Paragon.PerformClick()
        Me.Label_Kwota_Razem.Text = Format(0.0, "# ### ##0.00")
        Button_Paragon.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads dispensers of type 1 that have a distributor set, ordered by ID, and adds a tile for
    ''' each one not yet in the panel.
    ''' </summary>
    Private Sub Wczytaj_Tankomaty()
        Dim Tabela_Tankomaty As DataTable = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select("*", "dbo.JK_Tankomaty", "JK_Tankomaty_Typ = 1 and  JK_Tankomaty_Dystrybutor <> '' ", "JK_Tankomaty_ID")

        For Each element As DataRow In Tabela_Tankomaty.Rows
            ' Tiles are found by Guid name, searching nested controls too, so repeated calls add
            ' only new dispensers and leave the values of existing tiles unchanged; an error on
            ' one row is reported and the loop moves on to the next row.
            Try
                'Jeżeli nie ma pozycji to ja dodaję
                If Me.FlowLayoutPanel1.Controls.Find(element.Item("JK_Tankomaty_Guid"), True).Length = 0 Then
                    Dim obiekt As New Tankomat1
                    obiekt.BorderStyle = BorderStyle.FixedSingle
                    obiekt.Visible = True
                    obiekt.Name = element.Item("JK_Tankomaty_Guid")
                    ' The fuel label's Tag keeps the row's TwrID; a product ID outside the four
                    ' known ones leaves the icon and the label text unset.
                    obiekt.Label_Nazwa_Paliwa.Tag = element.Item("JK_Tankomaty_TwrID")
                    Select Case element.Item("JK_Tankomaty_ID_Produktu")
                        Case Id_Produktu_95
                            obiekt.PictureBox_Ikona_Paliwa.BackgroundImage = My.Resources.Paliwo95_32x32
                            obiekt.Label_Nazwa_Paliwa.Text = Kod_Produktu_95.Trim()
                        Case Id_Produktu_98
                            obiekt.PictureBox_Ikona_Paliwa.BackgroundImage = My.Resources.Paliwo98_32x32
                            obiekt.Label_Nazwa_Paliwa.Text = Kod_Produktu_98.Trim()
                        Case Id_Produktu_ON
                            obiekt.PictureBox_Ikona_Paliwa.BackgroundImage = My.Resources.PaliwoON_32x32
                            obiekt.Label_Nazwa_Paliwa.Text = Kod_Produktu_ON.Trim()
                        Case Id_Produktu_LPG
                            obiekt.PictureBox_Ikona_Paliwa.BackgroundImage = My.Resources.PaliwoLPG_32x32
                            obiekt.Label_Nazwa_Paliwa.Text = Kod_Produktu_LPG.Trim()
                    End Select

                    ' The number picture's Tag keeps the distributor value; only values 1 to 12
                    ' get a number image.
                    obiekt.PictureBox_Nr_Tankomatu.Tag = element.Item("JK_Tankomaty_Dystrybutor")
                    Select Case element.Item("JK_Tankomaty_Dystrybutor")
                        Case 1
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_1_48x48
                        Case 2
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_2_48x48
                        Case 3
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_3_48x48
                        Case 4
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_4_48x48
                        Case 5
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_5_48x48
                        Case 6
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_6_48x48
                        Case 7
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_7_48x48
                        Case 8
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_8_48x48
                        Case 9
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_9_48x48
                        Case 10
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_10_48x48
                        Case 11
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_11_48x48
                        Case 12
                            obiekt.PictureBox_Nr_Tankomatu.BackgroundImage = My.Resources.Resources.liczba_12_48x48
                    End Select
                    obiekt.PictureBox_Nr_Tankomatu.BackgroundImageLayout = ImageLayout.Zoom
                    ' Format keeps the literal spaces of the pattern even where no digits fill
                    ' them, so Trim removes the leading blanks left on small numbers.
                    obiekt.Label_Ilosc.Text = Format(element.Item("JK_Tankomaty_Ilosc"), "# ### ##0.00").Trim()
                    obiekt.Label_Wartosc.Text = Format(element.Item("JK_Tankomaty_Wartosc"), "# ### ##0.00").Trim()
                    obiekt.Label_Cena.Text = Format(element.Item("JK_Tankomaty_Cena"), "# ### ##0.00").Trim()

                    Me.FlowLayoutPanel1.Controls.Add(obiekt)
                End If
            Catch ex As Exception
                _Bledy_Obsluga_Komunikatow_Catch("Błąd odczytu pliku KAS", ex)
            End Try
        Next
        ' Runs after the additions so new tiles get the same width as the others.
        Resize_Totalizatory()
    End Sub
End Class
