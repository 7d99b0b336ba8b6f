' Plain stand-in for the ERP host's COM objects: counterparties (CDNHeal) and employees (CDNPrac).
Imports Npgsql
Imports CDNBase

Namespace CDNHeal

    Public Class Kontrahenci
        Inherits Kolekcja(Of Kontrahent)
    End Class

    Public Class Kontrahent
        Inherits Obiekt
        Public Property Akronim As String = ""
        Public Property Nazwa1 As String = ""
        Public Property Nazwa2 As String = ""
        Public Property Nazwa3 As String = ""
        Public Property NIP As String = ""
        Public Property NIPKraj As String = ""
        Public Property KodPocztowy As String = ""
        Public Property Miasto As String = ""
        Public Property Ulica As String = ""
        Public Property NrDomu As String = ""
        Public Property NrLokalu As String = ""
        Public ReadOnly Property Atrybuty As New Pozycje(Of KntAtrybut)
        Friend Overrides ReadOnly Property Tabela As String = "cdn.Kontrahenci"
        Friend Overrides ReadOnly Property Klucz As String = "Knt_KntId"

        Friend Overrides Sub Wczytaj(w As DataRow)
            MyBase.Wczytaj(w)
            Akronim = Tekst(w, "Knt_Kod") : NIP = Tekst(w, "Knt_NIP") : NIPKraj = Tekst(w, "Knt_NipKraj")
            Nazwa1 = Tekst(w, "Knt_Nazwa1") : Nazwa2 = Tekst(w, "Knt_Nazwa2") : Nazwa3 = Tekst(w, "Knt_Nazwa3")
            KodPocztowy = Tekst(w, "Knt_KodPocztowy") : Miasto = Tekst(w, "Knt_Miasto") : Ulica = Tekst(w, "Knt_Ulica")
            NrDomu = Tekst(w, "Knt_NrDomu") : NrLokalu = Tekst(w, "Knt_NrLokalu")
            For Each a As DataRow In Sesja.Tabela("select KnA_DeAId, KnA_WartoscTxt from cdn.KntAtrybuty where KnA_PodmiotTyp = 1 and KnA_PodmiotId = @p0 order by KnA_KnAId", ID).Rows
                Atrybuty.Add(New KntAtrybut With {.DefAtrybut = New DefAtrybut With {.ID = a(0)}, .Wartosc = Tekst(a, "KnA_WartoscTxt")})
            Next
        End Sub

        Friend Overrides Sub Zapisz(cn As NpgsqlConnection)
            Dim Pola() As Object = {Akronim, NIP, NIPKraj, Nazwa1, Nazwa2, Nazwa3, KodPocztowy, Miasto, Ulica, NrDomu, NrLokalu, ID}
            If ID = 0 Then
                ID = Wykonaj(cn, "insert into cdn.Kontrahenci (Knt_Kod, Knt_NIP, Knt_NipKraj, Knt_Nazwa1, Knt_Nazwa2, Knt_Nazwa3, Knt_KodPocztowy, Knt_Miasto, Knt_Ulica, Knt_NrDomu, Knt_NrLokalu) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10) returning Knt_KntId", Pola.Take(11).ToArray)
            Else
                Wykonaj(cn, "update cdn.Kontrahenci set Knt_Kod = @p0, Knt_NIP = @p1, Knt_NipKraj = @p2, Knt_Nazwa1 = @p3, Knt_Nazwa2 = @p4, Knt_Nazwa3 = @p5, Knt_KodPocztowy = @p6, Knt_Miasto = @p7, Knt_Ulica = @p8, Knt_NrDomu = @p9, Knt_NrLokalu = @p10 where Knt_KntId = @p11", Pola)
            End If
            Wykonaj(cn, "delete from cdn.KntAtrybuty where KnA_PodmiotTyp = 1 and KnA_PodmiotId = @p0", ID)
            For Each a In Atrybuty
                Wykonaj(cn, "insert into cdn.KntAtrybuty (KnA_DeAId, KnA_PodmiotId, KnA_PodmiotTyp, KnA_WartoscTxt) values (@p0, @p1, 1, @p2)", IdObiektu(a.DefAtrybut), ID, a.Wartosc)
            Next
        End Sub
    End Class

    Public Class KntAtrybut
        Public Property DefAtrybut As Object
        Public Property Wartosc As String = ""
    End Class
End Namespace

Namespace CDNPrac

    Public Class Pracownicy
        Inherits Kolekcja(Of Pracownik)
    End Class

    Public Class Pracownik
        Inherits Obiekt
        Public Property Akronim As String
        Friend Overrides ReadOnly Property Tabela As String = "cdn.Pracidx"
        Friend Overrides ReadOnly Property Klucz As String = "Pra_PraId"

        Friend Overrides Sub Wczytaj(w As DataRow)
            MyBase.Wczytaj(w)
            Akronim = Tekst(w, "Pra_Kod")
        End Sub

        ''' <summary>
        ''' The employee's employment record that the SQL condition selects; none throws.
        ''' </summary>
        Public Function Historia(Filtr As String) As Object
            Dim e As New EtatPracownika With {.Sesja = Sesja}
            e.Wczytaj(Sesja.Wiersz("select * from cdn.PracEtaty where PRE_PraId = " & ID & " and (" & Filtr & ") order by PRE_PreId limit 1"))
            Return e
        End Function
    End Class

    Public Class EtatPracownika
        Inherits Obiekt
        Public Property Akronim As String
        Public Property Nazwa1 As String
        Friend Overrides ReadOnly Property Tabela As String = "cdn.PracEtaty"
        Friend Overrides ReadOnly Property Klucz As String = "PRE_PreId"

        Friend Overrides Sub Wczytaj(w As DataRow)
            MyBase.Wczytaj(w)
            Akronim = Tekst(w, "PRE_Kod")
            Nazwa1 = Trim(Tekst(w, "PRE_Nazwisko") & " " & Tekst(w, "PRE_Imie1"))
        End Sub
    End Class
End Namespace
