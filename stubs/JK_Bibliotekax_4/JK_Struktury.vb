' Replacement for the maker's library JK_Bibliotekax_4 (not available here): data holders for an
' entity (counterparty) and for bank statements.
Namespace JK_Struktury

    Public Class Podmiot
        Public NIP As String = ""
        Public NIP_Kraj As String = ""
        Public Nazwa As String = ""
        Public Nazwa1 As String = ""
        Public Nazwa2 As String = ""
        Public Nazwa3 As String = ""
        Public Adres As New Adres_Class
        Public Atrybuty_Class As New Atrybuty_Class

        Public Class Adres_Class
            Public Miasto As String = ""
            Public KodPocztowy As String = ""
            Public Ulica As String = ""
            Public NrDomu As String = ""
            Public NrLokalu As String = ""
        End Class

        Public Sub New(Pusty As Boolean)
        End Sub

        ''' <summary>
        ''' "PL 123-456-78-90" gives country "PL" and NIP "1234567890".
        ''' </summary>
        Public Sub NIP_rozbij_na_NIP_i_kraj(Tekst As String)
            Dim t As String = Tekst.Replace("-", "").Replace(" ", "").Trim.ToUpper
            NIP_Kraj = ""
            If t.Length > 2 AndAlso Char.IsLetter(t(0)) AndAlso Char.IsLetter(t(1)) Then
                NIP_Kraj = t.Substring(0, 2)
                t = t.Substring(2)
            End If
            NIP = t
        End Sub

        ''' <summary>
        ''' Splits the name into three lines of at most 50 characters, between words.
        ''' </summary>
        Public Sub Nazwa_rozbij_na_123(Tekst As String)
            Nazwa = Tekst.Trim
            Dim Linie() As String = {"", "", ""}, i As Integer = 0
            For Each Slowo In Nazwa.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                If i < 2 AndAlso Linie(i) <> "" AndAlso (Linie(i) & " " & Slowo).Length > 50 Then i += 1
                Linie(i) = Trim(Linie(i) & " " & Slowo)
            Next
            Nazwa1 = Linie(0) : Nazwa2 = Linie(1) : Nazwa3 = Linie(2)
        End Sub
    End Class

    Public Class Atrybuty_Class
        Public Class Atrybut
            Public Kod As String = ""
            Public Typ As Integer
            Public Wartosc As String = ""
        End Class

        Public ReadOnly Atrybuty As New List(Of Atrybut)

        Public Sub DodajAtrybut(a As Atrybut)
            Atrybuty.Add(a)
        End Sub
    End Class

    Public Class JK_MT940_Wyciagi_Class

        Public Class JK_MT940_Wyciagi
            Public Wyciagi As New List(Of JK_MT940_Wyciag)

            Public Function Lenght() As Integer
                Return Wyciagi.Count
            End Function

            ''' <summary>
            ''' The statements that belong to one company database.
            ''' </summary>
            Public Function Oddaj_Wyciagi_per_Nazwa_Bazy_CDN(Baza As String) As JK_MT940_Wyciagi
                Return New JK_MT940_Wyciagi With {.Wyciagi = Wyciagi.FindAll(Function(w) String.Equals(w.Nazwa_Bazy_CDN, Baza, StringComparison.OrdinalIgnoreCase))}
            End Function
        End Class

        Public Class JK_MT940_Wyciag
            Public Nazwa_Bazy_CDN As String = ""
            Public Numer_Rachunku As String = ""
            Public Numer_Wyciągu As String = ""
            ''' <summary>"YYMMDD"</summary>
            Public Data_Wyciagu As String = ""
            Public Pozycje() As JK_MT940_Pozycja = {}
        End Class

        Public Class JK_MT940_Pozycja
            Public Elementy() As JK_MT940_Pozycja_Element = {}
        End Class

        Public Class JK_MT940_Pozycja_Element
            Public Enum Kierunek_Kwoty
                Plus = 1
                Minus = -1
            End Enum

            Public Kierunek As Kierunek_Kwoty = Kierunek_Kwoty.Plus
            Public Rachunek_Klienta As String = ""
            Public Dodatkowy_opis As String = ""
            Public Opis_Tranzakcji() As String
            Public Kwota As Decimal
        End Class
    End Class
End Namespace
