' Plain stand-in for the ERP host's COM objects (a whole program that can't be had here). It does
' just what lets the program's code run: it logs in to the company database (PostgreSQL, see
' stubs/erp), finds records by the SQL conditions the program gives, and writes what the program
' adds in a session when the session is saved, so that it can be read back in the ERP tables.
Imports Npgsql

Namespace CDNBase

    Public Class Application
        ''' <summary>
        ''' Logs in to the company database that the connection string names; throws when it can't.
        ''' </summary>
        Public Function Login(Polaczenie As String) As Login
            Using cn As New NpgsqlConnection(Polaczenie)
                cn.Open()
            End Using
            Return New Login With {.Polaczenie = Polaczenie}
        End Function
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Login
        Friend Polaczenie As String

        Public Function CreateSession() As Session
            Return New Session With {.Polaczenie = Polaczenie}
        End Function
    End Class

    Public Class Session
        Friend Polaczenie As String
        ' What AddNew made and Item found in this session; Save writes it in this order, on every Save.
        Private ReadOnly Dodane As New List(Of Obiekt)

        Public Function CreateObject(Nazwa As String, Optional Parametr As Object = Nothing) As Object
            Select Case Nazwa
                Case "CDN.DokumentyHaMag" : Return New CDNHlmn.DokumentyHaMag With {.Sesja = Me}
                Case "CDN.Kontrahenci" : Return New CDNHeal.Kontrahenci With {.Sesja = Me}
                Case "CDN.DefinicjeDokumentow" : Return New Kolekcja(Of DefinicjaDokumentu) With {.Sesja = Me}
                Case "CDN.FormyPlatnosci" : Return New Kolekcja(Of FormaPlatnosci) With {.Sesja = Me}
                Case "CDN.DefAtrybuty" : Return New Kolekcja(Of DefAtrybut) With {.Sesja = Me}
                Case "CDN.Rachunki" : Return New Kolekcja(Of Rachunek) With {.Sesja = Me}
                Case "CDN.RaportyKB" : Return New OP_KASBOLib.RaportyKB With {.Sesja = Me}
                Case "CDN.Pracownicy" : Return New CDNPrac.Pracownicy With {.Sesja = Me}
            End Select
            Throw New ArgumentException("Nieznany obiekt: " & Nazwa)
        End Function

        Friend Sub Dodaj(o As Obiekt)
            Dodane.Add(o)
        End Sub

        Public Sub Save()
            Using cn As New NpgsqlConnection(Polaczenie)
                cn.Open()
                Using tx = cn.BeginTransaction()
                    For Each o In Dodane
                        o.Zapisz(cn)
                    Next
                    tx.Commit()
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' The first row the query gives; no row throws, as the host does when nothing is found.
        ''' </summary>
        Friend Function Wiersz(Sql As String) As DataRow
            Dim t As DataTable = Tabela(Sql)
            If t.Rows.Count = 0 Then Throw New InvalidOperationException("Nie znaleziono obiektu: " & Sql)
            Return t.Rows(0)
        End Function

        Friend Function Tabela(Sql As String, ParamArray Wartosci() As Object) As DataTable
            Dim t As New DataTable
            Using da As New NpgsqlDataAdapter(Sql, Polaczenie)
                For i = 0 To Wartosci.Length - 1
                    da.SelectCommand.Parameters.AddWithValue("p" & i, Wartosci(i))
                Next
                da.Fill(t)
            End Using
            Return t
        End Function
    End Class

    ''' <summary>
    ''' Runs one statement with its values as parameters @p0, @p1, ... and returns the first value.
    ''' </summary>
    Friend Module Sql
        Friend Function Wykonaj(cn As NpgsqlConnection, Polecenie As String, ParamArray Wartosci() As Object) As Object
            Using cmd As New NpgsqlCommand(Polecenie, cn)
                For i = 0 To Wartosci.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, If(Wartosci(i), DBNull.Value))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Friend Function Tekst(w As DataRow, Kolumna As String) As String
            Return If(IsDBNull(w(Kolumna)), "", w(Kolumna).ToString)
        End Function

        Friend Function IdObiektu(o As Object) As Object
            Return If(o Is Nothing, Nothing, CType(o, Obiekt).ID)
        End Function
    End Module

    ''' <summary>
    ''' A record of one table of the company database.
    ''' </summary>
    Public MustInherit Class Obiekt
        Public Property ID As Integer
        Friend Sesja As Session
        Friend MustOverride ReadOnly Property Tabela As String
        Friend MustOverride ReadOnly Property Klucz As String

        Friend Overridable Sub Wczytaj(w As DataRow)
            ID = w(Klucz)
        End Sub

        Friend Overridable Sub Zapisz(cn As NpgsqlConnection)
        End Sub
    End Class

    ''' <summary>
    ''' A table's records: Item runs the filter as an SQL condition, AddNew makes a record that the
    ''' session's Save writes.
    ''' </summary>
    Public Class Kolekcja(Of T As {Obiekt, New})
        Friend Sesja As Session

        Default Public ReadOnly Property Item(Filtr As String) As Object
            Get
                Dim o As New T
                o.Sesja = Sesja
                o.Wczytaj(Sesja.Wiersz("select * from " & o.Tabela & " where " & Filtr & " order by " & o.Klucz & " limit 1"))
                Sesja.Dodaj(o)
                Return o
            End Get
        End Property

        Public Function AddNew() As Object
            Dim o As New T
            o.Sesja = Sesja
            Sesja.Dodaj(o)
            Return o
        End Function
    End Class

    ''' <summary>
    ''' A record's own list (positions, attributes, payments, entries), written with the record.
    ''' </summary>
    Public Class Pozycje(Of T As New)
        Inherits List(Of T)

        Public Function AddNew() As Object
            Dim o As New T
            Add(o)
            Return o
        End Function
    End Class

    Public Class DefinicjaDokumentu
        Inherits Obiekt
        Public Property Symbol As String
        Friend Overrides ReadOnly Property Tabela As String = "cdn.DokDefinicje"
        Friend Overrides ReadOnly Property Klucz As String = "DDf_DDfID"
        Friend Overrides Sub Wczytaj(w As DataRow)
            MyBase.Wczytaj(w)
            Symbol = Tekst(w, "DDf_Symbol")
        End Sub
    End Class

    Public Class FormaPlatnosci
        Inherits Obiekt
        Public Property Nazwa As String
        Friend Overrides ReadOnly Property Tabela As String = "cdn.FormyPlatnosci"
        Friend Overrides ReadOnly Property Klucz As String = "FPl_FPlId"
        Friend Overrides Sub Wczytaj(w As DataRow)
            MyBase.Wczytaj(w)
            Nazwa = Tekst(w, "FPl_Nazwa")
        End Sub
    End Class

    Public Class DefAtrybut
        Inherits Obiekt
        Public Property Kod As String
        Friend Overrides ReadOnly Property Tabela As String = "cdn.DefAtrybuty"
        Friend Overrides ReadOnly Property Klucz As String = "DeA_DeAId"
        Friend Overrides Sub Wczytaj(w As DataRow)
            MyBase.Wczytaj(w)
            Kod = Tekst(w, "DeA_Kod")
        End Sub
    End Class

    Public Class Rachunek
        Inherits Obiekt
        Public Property Akronim As String
        Public Property RachunekNr As String
        Friend Overrides ReadOnly Property Tabela As String = "cdn.BnkRachunki"
        Friend Overrides ReadOnly Property Klucz As String = "BRa_BRaID"
        Friend Overrides Sub Wczytaj(w As DataRow)
            MyBase.Wczytaj(w)
            Akronim = Tekst(w, "BRa_Symbol")
            RachunekNr = Tekst(w, "BRa_RachunekNr")
        End Sub
    End Class
End Namespace
