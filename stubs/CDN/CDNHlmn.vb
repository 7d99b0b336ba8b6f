' Plain stand-in for the ERP host's COM objects: sales documents (CDNHlmn) and cash/bank (OP_KASBOLib).
Imports Npgsql
Imports CDNBase

Namespace CDNHlmn

    Public Class DokumentyHaMag
        Inherits Kolekcja(Of DokumentHaMag)
    End Class

    Public Class DokumentHaMag
        Inherits Obiekt
        Public Property Rodzaj As Integer
        Public Property TypDokumentu As Integer
        Public Property Numerator As New OP_KASBOLib.Numerator
        Public Property NumerPelny As String = ""
        Public Property DataDok As Date = Today
        Public Property Podmiot As Object
        Public Property Odbiorca As Object
        Public Property TypNB As Integer
        Public Property FormaPlatnosci As Object
        Public Property MagazynZrodlowyID As Integer
        Public Property Bufor As Integer = 1
        Public ReadOnly Property Atrybuty As New Pozycje(Of AtrybutDokumentu)
        Public ReadOnly Property Elementy As New Pozycje(Of ElementHaMag)
        Public ReadOnly Property ZdarzeniaKB As New OP_KASBOLib.ZdarzeniaKB
        Friend Overrides ReadOnly Property Tabela As String = "cdn.TraNag"
        Friend Overrides ReadOnly Property Klucz As String = "TrN_TrNID"

        Public Sub SkasujKolekcjePlatnosci()
            ZdarzeniaKB.Clear()
        End Sub

        Friend Overrides Sub Zapisz(cn As NpgsqlConnection)
            Dim Definicja As DefinicjaDokumentu = Numerator.DefinicjaDokumentu
            If ID = 0 Then
                Dim Nr As Integer = Wykonaj(cn, "select coalesce(max(TrN_NumerNr), 0) + 1 from cdn.TraNag where TrN_DDfId = @p0", Definicja.ID)
                NumerPelny = Definicja.Symbol & "/" & Nr & "/" & DataDok.Year
                ID = Wykonaj(cn, "insert into cdn.TraNag (TrN_Rodzaj, TrN_TypDokumentu, TrN_DDfId, TrN_NumerNr, TrN_NumerPelny) values (@p0, @p1, @p2, @p3, @p4) returning TrN_TrNID", Rodzaj, TypDokumentu, Definicja.ID, Nr, NumerPelny)
            End If
            Wykonaj(cn, "update cdn.TraNag set TrN_DataDok = @p0, TrN_PodID = @p1, TrN_FPlId = @p2, TrN_MagZrdId = @p3, TrN_Bufor = @p4, TrN_TypNB = @p5, TrN_OdbID = @p6 where TrN_TrNID = @p7", DataDok, IdObiektu(Podmiot), IdObiektu(FormaPlatnosci), MagazynZrodlowyID, Bufor, TypNB, IdObiektu(Odbiorca), ID)
            ' Like the host, a document saved without payments gets one for its whole value in its form.
            If ZdarzeniaKB.Count = 0 Then
                ZdarzeniaKB.Add(New OP_KASBOLib.ZdarzenieKBClass With {.FormaPlatnosci = FormaPlatnosci, .Kwota = Math.Round(Elementy.Sum(Function(e) e.Ilosc * e.CenaT), 2)})
            End If
            For Each Lista In {"cdn.TraElem where TrE_TrNId", "cdn.DokAtrybuty where DAt_TrNID", "cdn.BnkZdarzenia where BZd_TrNID"}
                Wykonaj(cn, "delete from " & Lista & " = @p0", ID)
            Next
            For i = 0 To Elementy.Count - 1
                Wykonaj(cn, "insert into cdn.TraElem (TrE_TrNId, TrE_Lp, TrE_TwrId, TrE_Ilosc, TrE_Cena) values (@p0, @p1, @p2, @p3, @p4)", ID, i + 1, Elementy(i).TowarID, Elementy(i).Ilosc, Elementy(i).CenaT)
            Next
            For Each a In Atrybuty
                Wykonaj(cn, "insert into cdn.DokAtrybuty (DAt_TrNID, DAt_Kod, DAt_WartoscTxt) values (@p0, @p1, @p2)", ID, a.Kod, a.Wartosc)
            Next
            For Each z In ZdarzeniaKB
                Wykonaj(cn, "insert into cdn.BnkZdarzenia (BZd_TrNID, BZd_FPlId, BZd_Kwota) values (@p0, @p1, @p2)", ID, IdObiektu(z.FormaPlatnosci), z.Kwota)
            Next
        End Sub
    End Class

    Public Class ElementHaMag
        Public Property Ilosc As Decimal
        Public Property TowarID As Integer
        Public Property CenaT As Decimal
    End Class

    Public Class AtrybutDokumentu
        Public Property Kod As String = ""
        Public Property Wartosc As String = ""
    End Class
End Namespace

Namespace OP_KASBOLib

    Public Class Numerator
        Public Property DefinicjaDokumentu As Object
    End Class

    Public Class ZdarzeniaKB
        Inherits Pozycje(Of ZdarzenieKBClass)
    End Class

    Public Class ZdarzenieKBClass
        Public Property FormaPlatnosci As Object
        Public Property Kwota As Decimal
    End Class

    Public Class RaportyKB
        Inherits Kolekcja(Of RaportKBClass)
    End Class

    Public Class RaportKBClass
        Inherits Obiekt
        Public Property Rachunek As Object
        Public Property DataOtw As Date
        Public Property DataZam As Date
        Public Property NumerObcy As String = ""
        Public Property Name As String = ""
        Public Property Zamkniety As Integer
        Public ReadOnly Property ZapisyKB As New ZapisyKB
        Friend Overrides ReadOnly Property Tabela As String = "cdn.BnkRaporty"
        Friend Overrides ReadOnly Property Klucz As String = "BRp_BRpID"

        Friend Overrides Sub Zapisz(cn As NpgsqlConnection)
            If ID = 0 Then
                Dim Nr As Integer = Wykonaj(cn, "select coalesce(max(BRp_NumerNr), 0) + 1 from cdn.BnkRaporty where BRp_BRaID = @p0", IdObiektu(Rachunek))
                Name = "RKB/" & Nr & "/" & Rachunek.Akronim
                ID = Wykonaj(cn, "insert into cdn.BnkRaporty (BRp_BRaID, BRp_NumerNr, BRp_NumerPelny) values (@p0, @p1, @p2) returning BRp_BRpID", IdObiektu(Rachunek), Nr, Name)
            End If
            Wykonaj(cn, "update cdn.BnkRaporty set BRp_NumerObcy = @p0, BRp_DataDok = @p1, BRp_DataZam = @p2, BRp_Zamkniety = @p3 where BRp_BRpID = @p4", NumerObcy, DataOtw, DataZam, Zamkniety, ID)
            Wykonaj(cn, "delete from cdn.BnkZapisy where BZp_BRpID = @p0", ID)
            For Each z In ZapisyKB
                Wykonaj(cn, "insert into cdn.BnkZapisy (BZp_BRpID, BZp_BRaID, BZp_DDfId, BZp_DataDok, BZp_PodmiotTyp, BZp_PodmiotID, BZp_RachunekNr, BZp_Opis, BZp_Kierunek, BZp_Kwota) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)",
                        ID, IdObiektu(z.Rachunek), IdObiektu(z.DefinicjaDokumentu), z.DataDok, z.PodTypZrodla, IdObiektu(z.Podmiot), z.RachunekNr, z.Opis, z.Kierunek, z.KwotaKierunkowa)
            Next
        End Sub
    End Class

    Public Class ZapisyKB
        Inherits Pozycje(Of ZapisKB)
    End Class

    Public Class ZapisKB
        Public Property Rachunek As Object
        Public Property DefinicjaDokumentu As Object
        Public Property DataDok As Date
        Public Property Podmiot As Object
        Public Property RachunekNr As String = ""
        Public Property Opis As String = ""
        Public Property PodTypZrodla As Integer = 1
        Public Property Kierunek As Integer
        Public Property KwotaKierunkowa As Decimal
    End Class
End Namespace
