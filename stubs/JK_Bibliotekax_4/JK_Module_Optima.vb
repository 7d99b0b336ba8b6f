' Replacement for the maker's library JK_Bibliotekax_4 (not available here): the login to the ERP
' host (its stand-in in stubs/CDN), adding a counterparty there, and the GUS register look-up.
Public Module JK_Module_Optima
    Public JK_CDN_Logowanie_OPT_Czy_Zalogowano As Boolean
    Public JK_OPT_Login As CDNBase.Login
    Public JK_OPT_Sesja As CDNBase.Session

    ''' <summary>
    ''' Logs in to the company database that Connection_Baza names; False, after a message, when it
    ''' can't. The modules and the arguments after the login are not checked.
    ''' </summary>
    Public Function JK_CDN_Logowanie_OPT(Moduly As String, x1 As Object, Aplikacja As CDNBase.Application, ByRef Login As CDNBase.Login,
                                         Optional p1 As Boolean = False, Optional x2 As Object = Nothing, Optional p2 As Boolean = False) As Boolean
        Try
            Login = Aplikacja.Login(Polaczenie_Tekst())
            JK_CDN_Logowanie_OPT_Czy_Zalogowano = True
        Catch ex As Exception
            _Bledy_Obsluga_Komunikatow_Catch("Błąd logowania do ERP", ex)
            JK_CDN_Logowanie_OPT_Czy_Zalogowano = False
        End Try
        Return JK_CDN_Logowanie_OPT_Czy_Zalogowano
    End Function

    ''' <summary>
    ''' Adds the counterparty (code = NIP), or changes the one with this NIP, with its attributes,
    ''' each by its definition's code, and returns it; Nothing, after a message, when it isn't saved.
    ''' </summary>
    Public Function JK_OPT_Dodaj_KNT(Login As CDNBase.Login, Sesja As CDNBase.Session, P As JK_Struktury.Podmiot) As Object
        Try
            Dim Kontrahenci = Sesja.CreateObject("CDN.Kontrahenci")
            Dim Jest As DataTable = Tabela_Select_Parametry("select Knt_KntId from cdn.Kontrahenci where Knt_NIP = @p0 and Knt_NIP <> '' order by 1", P.NIP)
            Dim Knt As CDNHeal.Kontrahent = If(Jest.Rows.Count > 0, Kontrahenci.Item("Knt_KntId = " & Jest.Rows(0)(0)), Kontrahenci.AddNew)
            If Jest.Rows.Count = 0 Then Knt.Akronim = If(P.NIP <> "", P.NIP, Left(P.Nazwa, 20))
            Knt.NIP = P.NIP
            Knt.NIPKraj = P.NIP_Kraj
            Knt.Nazwa1 = P.Nazwa1
            Knt.Nazwa2 = P.Nazwa2
            Knt.Nazwa3 = P.Nazwa3
            Knt.KodPocztowy = P.Adres.KodPocztowy
            Knt.Miasto = P.Adres.Miasto
            Knt.Ulica = P.Adres.Ulica
            Knt.NrDomu = P.Adres.NrDomu
            Knt.NrLokalu = P.Adres.NrLokalu
            For Each a In P.Atrybuty_Class.Atrybuty
                Dim Id As Integer = Tabela_Select_Parametry("select DeA_DeAId from cdn.DefAtrybuty where DeA_Kod = @p0", a.Kod).Rows(0)(0)
                Knt.Atrybuty.RemoveAll(Function(x) x.DefAtrybut.ID = Id)
                Dim Atrybut = Knt.Atrybuty.AddNew
                Atrybut.DefAtrybut = Sesja.CreateObject("CDN.DefAtrybuty").Item("DeA_DeAId = " & Id)
                Atrybut.Wartosc = a.Wartosc
            Next
            Sesja.Save()
            Return Knt
        Catch ex As Exception
            _Bledy_Obsluga_Komunikatow_Catch("Błąd zapisu kontrahenta", ex)
            Return Nothing
        End Try
    End Function
End Module

''' <summary>
''' Small working replacement for the GUS register (a public service that can't be reached here):
''' looks the NIP up in the register file that the setting "GUS\Plik rejestru" names, a UTF-8 text
''' file with one entity a line: NIP;name;postcode;city;street;house;flat.
''' </summary>
Public Module JK_Gus
    Public Enum ParWyszukiwaniaJeden
        Nip
    End Enum

    ''' <summary>
    ''' The entity's name and address; a failure is a name starting "Błąd!".
    ''' </summary>
    Public Function JK_GUS_PobierzDaneJedenPodstawowe(Wartosc As String, Parametr As ParWyszukiwaniaJeden, x As Object) As JK_Struktury.Podmiot
        Dim P As New JK_Struktury.Podmiot(True)
        Try
            For Each Linia In IO.File.ReadLines(Rejestr_OdczytajPath_DopiszJakNieMa("GUS", "Plik rejestru", "").ToString)
                Dim Pola() As String = Linia.Split(";"c)
                If Pola.Length >= 7 AndAlso Pola(0).Replace("-", "").Trim = Wartosc.Replace("-", "").Trim Then
                    P.NIP_rozbij_na_NIP_i_kraj(Pola(0))
                    P.Nazwa_rozbij_na_123(Pola(1))
                    P.Adres = New JK_Struktury.Podmiot.Adres_Class With {.KodPocztowy = Pola(2).Trim, .Miasto = Pola(3).Trim, .Ulica = Pola(4).Trim, .NrDomu = Pola(5).Trim, .NrLokalu = Pola(6).Trim}
                    Return P
                End If
            Next
            P.Nazwa = "Błąd! Nie znaleziono podmiotu o numerze NIP: " & Wartosc
        Catch ex As Exception
            P.Nazwa = "Błąd! " & ex.Message
        End Try
        Return P
    End Function
End Module
