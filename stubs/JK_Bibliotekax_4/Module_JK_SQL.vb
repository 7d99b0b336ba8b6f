' Replacement for the maker's library JK_Bibliotekax_4 (not available here): the connection to the
' ERP's company database and the table calls. SQL Server can't be had here, so the database is
' PostgreSQL (stubs/erp); Connection_Baza keeps an SQL Server connection string, which is turned
' into PostgreSQL's, and the T-SQL that PostgreSQL does not take is rewritten (JK_SQL_Tlumacz).
Imports System.Text.RegularExpressions
Imports Npgsql

Public Module Module_JK_SQL
    Public _Wspolpraca_Z_Optima As Boolean
    Public _Sprawdzac_Wersje As Boolean
    Public Connection_Baza As SqlClient.SqlConnection

    ''' <summary>
    ''' Sets Connection_Baza from the setting "Połączenie\Connection_Baza" (by default the database
    ''' on this machine) and leaves the form's Tag True when the database answers, else False.
    ''' </summary>
    Public Sub Ustal_Connection(Forma As Form, Moduly As String, Pokaz_Blad As Boolean)
        Connection_Baza = New SqlClient.SqlConnection(Rejestr_OdczytajPath_DopiszJakNieMa("Połączenie", "Connection_Baza",
            "Data Source=127.0.0.1,55432;Initial Catalog=jk_erp;User ID=jk;Password=jk").ToString)
        Try
            Using cn = Polaczenie()
                cn.Open()
            End Using
            Forma.Tag = True
        Catch ex As Exception
            If Pokaz_Blad Then _Bledy_Obsluga_Komunikatow_Catch("Brak połączenia z bazą danych", ex)
            Forma.Tag = False
        End Try
    End Sub

    ''' <summary>
    ''' Connection_Baza's SQL Server connection string as PostgreSQL's ("Data Source=host,port").
    ''' </summary>
    Public Function Polaczenie_Tekst() As String
        Dim b As New Common.DbConnectionStringBuilder With {.ConnectionString = Connection_Baza.ConnectionString}
        Dim Zrodlo() As String = b("Data Source").ToString.Split(","c)
        Return New NpgsqlConnectionStringBuilder With {.Host = Zrodlo(0), .Port = If(Zrodlo.Length > 1, CInt(Zrodlo(1)), 5432),
            .Database = b("Initial Catalog"), .Username = b("User ID"), .Password = b("Password")}.ConnectionString
    End Function

    Public Function Polaczenie() As NpgsqlConnection
        Return New NpgsqlConnection(Polaczenie_Tekst())
    End Function

    ''' <summary>
    ''' Rewrites the T-SQL that PostgreSQL does not take: CROSS APPLY and TOP(n). ISNULL, GETDATE()
    ''' and + on strings are functions and an operator of the database (stubs/erp/schemat.sql).
    ''' </summary>
    Public Function JK_SQL_Tlumacz(Sql As String) As String
        Sql = Regex.Replace(Sql, "\bcross\s+apply\b", "cross join lateral", RegexOptions.IgnoreCase)
        Dim Top As Match = Regex.Match(Sql, "\btop\s*\(?\s*(\d+)\s*\)?", RegexOptions.IgnoreCase)
        While Top.Success
            ' LIMIT goes at the end of the query that holds the TOP: before the bracket that closes it.
            Sql = Sql.Remove(Top.Index, Top.Length)
            Dim Poziom As Integer = 0, Koniec As Integer = Sql.Length, W_Tekscie As Boolean = False
            For i = Top.Index To Sql.Length - 1
                If Sql(i) = "'"c Then W_Tekscie = Not W_Tekscie
                If W_Tekscie Then Continue For
                If Sql(i) = "("c Then Poziom += 1
                If Sql(i) = ")"c Then Poziom -= 1
                If Poziom < 0 Then Koniec = i : Exit For
            Next
            Sql = Sql.Insert(Koniec, " limit " & Top.Groups(1).Value & " ")
            Top = Regex.Match(Sql, "\btop\s*\(?\s*(\d+)\s*\)?", RegexOptions.IgnoreCase)
        End While
        Return Sql
    End Function

    ''' <summary>
    ''' Runs a query with its values as parameters @p0, @p1, ...
    ''' </summary>
    Public Function Tabela_Select_Parametry(Sql As String, ParamArray Wartosci() As Object) As DataTable
        Dim t As New DataTable
        Using cn = Polaczenie(), cmd As New NpgsqlCommand(JK_SQL_Tlumacz(Sql), cn)
            For i = 0 To Wartosci.Length - 1
                cmd.Parameters.AddWithValue("p" & i, Wartosci(i))
            Next
            Using da As New NpgsqlDataAdapter(cmd)
                da.Fill(t)
            End Using
        End Using
        Return t
    End Function

    ''' <summary>
    ''' dbo.JK_EAN_x(twrId): the product's additional codes, joined by ";".
    ''' </summary>
    Public Sub Dodaj_Funkcje_SQL_JK_EANx(Baza As String)
        Tabela_WykonajPolecenie("create schema if not exists dbo; create or replace function dbo.JK_EAN_x(twr int) returns text language sql stable as " &
            "$$ select coalesce(string_agg(TwK_Kod, ';' order by TwK_TwKId), '') from cdn.TwrKody where TwK_TwrID = twr $$", False, 0)
    End Sub

    ''' <summary>
    ''' dbo.JK_DostepneMagTwr(date, warehouse, twrId): one row, Dostepne, the product's stock in the
    ''' warehouse at that date.
    ''' </summary>
    Public Sub Dodaj_Funkcje_SQL_JK_DostepneMagTwr(Baza As String)
        Tabela_WykonajPolecenie("create schema if not exists dbo; create or replace function dbo.JK_DostepneMagTwr(data timestamp, magazyn int, twr int) returns table (Dostepne numeric) language sql stable as " &
            "$$ select coalesce(sum(TwZ_Ilosc), 0) from cdn.TwrZasoby where TwZ_TwrID = twr and TwZ_MagID = magazyn and TwZ_Data <= data $$", False, 0)
    End Sub
End Module

Public Module Module_JK_Tabele

    Public Function Tabela_Select(Kolumny As String, Tabela As String, Optional Warunek As String = "", Optional Sortowanie As String = "", Optional Parametr As Boolean = False, Optional Parametr2 As Integer = 0) As DataTable
        Return Tabela_Select_Parametry("select " & Kolumny & " from " & Tabela & If(Warunek & "" = "", "", " where " & Warunek) & If(Sortowanie & "" = "", "", " order by " & Sortowanie))
    End Function

    ''' <summary>
    ''' Runs a command; a failure throws to the caller.
    ''' </summary>
    Public Sub Tabela_WykonajPolecenie(Sql As String, Parametr As Boolean, Parametr2 As Integer)
        Using cn = Polaczenie(), cmd As New NpgsqlCommand(JK_SQL_Tlumacz(Sql), cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Creates the table with its identity column when missing: 1 created, 0 there already, -1 failed.
    ''' </summary>
    Public Function Tabela_Dodaj_Jak_Nie_Ma(Schemat As String, Baza As String, Tabela As String, Kolumna_ID As String) As Integer
        Try
            If Czy_Jest(Schemat, Tabela, Nothing) Then Return 0
            Tabela_WykonajPolecenie("create table " & Schemat & "." & Tabela & " (" & Kolumna_ID & " serial primary key)", False, 0)
            Return 1
        Catch ex As Exception
            JK_Form_Aktualizacja_Tabel_AddInfo("Błąd! " & ex.Message, True)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Adds the column, or changes its type and default when it is there: 1 added, 0 changed, -1
    ''' failed. The type is given as T-SQL ("[nvarchar](250)"); '' as a numeric default is 0.
    ''' </summary>
    Public Function Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma(Schemat As String, Baza As String, Tabela As String, Kolumna As String, Typ As String, Czy_Null As Boolean, Domyslna As String) As Integer
        Typ = Regex.Replace(Typ.Replace("[", "").Replace("]", ""), "^nvarchar", "varchar", RegexOptions.IgnoreCase)
        If Domyslna = "''" AndAlso Not Typ.ToLower.Contains("char") Then Domyslna = "0"
        Dim Nazwa As String = Schemat & "." & Tabela
        Try
            If Czy_Jest(Schemat, Tabela, Kolumna) Then
                Tabela_WykonajPolecenie("alter table " & Nazwa & " alter column " & Kolumna & " type " & Typ & ", alter column " & Kolumna & " set default " & Domyslna, False, 0)
                Return 0
            End If
            Tabela_WykonajPolecenie("alter table " & Nazwa & " add column " & Kolumna & " " & Typ & If(Czy_Null, "", " not null") & " default " & Domyslna, False, 0)
            Return 1
        Catch ex As Exception
            JK_Form_Aktualizacja_Tabel_AddInfo("Błąd! " & ex.Message, True)
            Return -1
        End Try
    End Function

    Private Function Czy_Jest(Schemat As String, Tabela As String, Kolumna As String) As Boolean
        Return Tabela_Select_Parametry("select 1 from information_schema.columns where table_schema = lower(@p0) and table_name = lower(@p1) and (@p2 = '' or column_name = lower(@p2))",
                                       Schemat, Tabela, If(Kolumna, "")).Rows.Count > 0
    End Function
End Module
