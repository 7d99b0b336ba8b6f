' A dialog for entering a new contractor. The user types a tax number and a name, which the GUS
' button can fill along with the address by looking up the registry, plus an address and a vehicle
' number. Save checks the required fields and builds a Podmiot structure from the form. It
' attaches the vehicle number as an attribute, logs in if needed and opens a session before adding
' the record. The dialog returns OK only after a successful add, and Escape or Close returns
' Cancel.
Imports JK_Bibliotekax_4
Imports JK_Bibliotekax_4.JK_Funkcje_Graficzne

Public Class Form_Nowy_KNT
    Private Sub Form_Nowy_KNT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub
    Private Sub Form_Nowy_KNT_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        SS_Gorny.Visible = True
        SS_Dolny.Visible = False
    End Sub
    Private Sub Button_Zamknij_Click(sender As System.Object, e As System.EventArgs) Handles Button_Zamknij.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Button_Zapisz_Click(sender As System.Object, e As System.EventArgs) Handles Button_Zapisz.Click
        ' Uses Or, so both validation flags are read. If either field is not validated, the save
        ' stops and the form stays open.
        If Not JK_TextBox_NIP.Validated_OK Or Not JK_TextBox_Nazwa.Validated_OK Then
            JK_Komunikat(_Tlo.Czerwony, _Ikona.Ostrzezenie, "", "||uzupełnij wymagane pola!")
            Exit Sub
        End If
        '>tworzenie sruktury podmiotu
        Dim CRMX_PodmiotStrukturaSerializacja_Przypisanie_z_formularza As New JK_Struktury.Podmiot(True)

        With CRMX_PodmiotStrukturaSerializacja_Przypisanie_z_formularza
            ' The structure's own method splits the typed NIP into the number and a country part.
            Call .NIP_rozbij_na_NIP_i_kraj(JK_TextBox_NIP.Text)
            Call .Nazwa_rozbij_na_123(JK_TextBox_Nazwa.Text)
            .Adres.Miasto = JK_TextBox_Miasto.Text
            .Adres.KodPocztowy = JK_TextBox_Kod_P.Text
            .Adres.Ulica = JK_TextBox_Ulica.Text
            .Adres.NrDomu = JK_TextBox_Nr_Domu.Text
            .Adres.NrLokalu = JK_TextBox_Nr_Lokalu.Text
            '> wybrany atrybut (samochód)
            Dim CRMX_KodatrybutuNumeruSamochodu As New JK_Struktury.Atrybuty_Class.Atrybut
            With CRMX_KodatrybutuNumeruSamochodu
                ' The attribute code is read from a registry setting on every save and trimmed.
                ' The vehicle number is stored under that code.
                .Kod = JK_Rejestry.Rejestr_Odczytaj("Kod atrybutu kontrahenta dla numeru samochodu", False).ToString.Trim
                .Typ = 1
                .Wartosc = JK_TextBox_Nr_Samochodu.Text
            End With
            .Atrybuty_Class.DodajAtrybut(CRMX_KodatrybutuNumeruSamochodu)
            '>logowanie do optimy
            If Not JK_CDN_Logowanie_OPT_Czy_Zalogowano Then
                If Not JK_CDN_Logowanie_OPT("KB;HA", Nothing, New CDNBase.Application, JK_OPT_Login) Then Exit Sub
            End If
            ' A new session is created from the shared login object on each save attempt.
            JK_OPT_Sesja = JK_OPT_Login.CreateSession
            '>zapis
            If Not IsNothing(JK_OPT_Dodaj_KNT(JK_OPT_Login, JK_OPT_Sesja, CRMX_PodmiotStrukturaSerializacja_Przypisanie_z_formularza)) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End With

    End Sub

    Private Sub Button_GUS_Click(sender As Object, e As System.EventArgs) Handles Button_GUS.Click
        Try
            '>jeżeli tekst jest 10-cio znakowym numerem
            If IsNumeric(JK_TextBox_NIP.Text.Trim) And JK_TextBox_NIP.Text.Trim.Length = 10 Then
                Dim JK_Podmiot_Struktura As JK_Struktury.Podmiot = JK_Gus.JK_GUS_PobierzDaneJedenPodstawowe(JK_TextBox_NIP.Text.Trim, JK_Gus.ParWyszukiwaniaJeden.Nip, Nothing)

                ' A failed lookup comes back as a name starting with "Błąd!". The fields are
                ' cleared so no data from an earlier lookup remains, and that name text is shown.
                If Mid(JK_Podmiot_Struktura.Nazwa, 1, 5) = "Błąd!" Then
                    JK_TextBox_Nazwa.Text = ""
                    JK_TextBox_Miasto.Text = ""
                    JK_TextBox_Kod_P.Text = ""
                    JK_TextBox_Ulica.Text = ""
                    JK_TextBox_Nr_Domu.Text = ""
                    JK_TextBox_Nr_Lokalu.Text = ""
                    Call JK_Komunikat(_Tlo.Czerwony, _Ikona.Ostrzezenie, "", "||" & JK_Podmiot_Struktura.Nazwa)
                Else
                    ' Appending "" turns a Nothing value into an empty string.
                    JK_TextBox_Nazwa.Text = JK_Podmiot_Struktura.Nazwa & ""
                    JK_TextBox_Miasto.Text = JK_Podmiot_Struktura.Adres.Miasto & ""
                    JK_TextBox_Kod_P.Text = JK_Podmiot_Struktura.Adres.KodPocztowy & ""
                    JK_TextBox_Ulica.Text = JK_Podmiot_Struktura.Adres.Ulica & ""
                    JK_TextBox_Nr_Domu.Text = JK_Podmiot_Struktura.Adres.NrDomu & ""
                    JK_TextBox_Nr_Lokalu.Text = JK_Podmiot_Struktura.Adres.NrLokalu & ""
                End If
            Else
                Call JK_Komunikat(_Tlo.Czerwony, _Ikona.Ostrzezenie, "", "||Niepoprawny numer NIP!||" & JK_TextBox_NIP.Text.Trim)
            End If
        Catch ex As Exception
            ' Any exception goes to the shared error handler, tagged with this method's name.
            Call _Bledy_Obsluga_Komunikatow_Catch("Błąd! (Button_GUS_Click)", ex)
        End Try
    End Sub
End Class
