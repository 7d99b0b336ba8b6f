' Sets up the main window for a fuel-dispenser sales station. It works against an accounting
' database and keeps its own `JK_Tankomaty` table. The constructor registers configurable
' parameters, checks the connection and creates the SQL objects the screen depends on; it ends the
' process if either the connection or the table setup fails. `Form1_Load` reads the saved
' parameters into fields, starts the KAS and TRS polling timers and builds the goods grid.
' `WywolajZaplac` shows the payment dialog, creates the document and then marks the paid dispenser
' rows with status 2.
Imports System.Data.SqlClient
Imports System.Threading
Imports JK_Bibliotekax_4
Imports JK_Bibliotekax_4.JK_Funkcje_Graficzne
Imports JK_Bibliotekax_4.JK_Rejestry
Imports JK_Bibliotekax_4.JK_Struktury.JK_MT940_Wyciagi_Class
Imports JK_Bibliotekax_4.JK_Struktury.JK_Struktura_Pliku_XML
Imports JK_Bibliotekax_4.JKDGV_Class.Kolumny_Class
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.Module_JK_Licencja
Imports JK_Bibliotekax_4.Module_JK_SQL
Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Bibliotekax_4.Module_SQL_pom
Imports Mathematical_operations

Partial Public Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    Public GenerujDokumenty_BLAD As Boolean = False
    Public JK_Progres As New JK_Progress
    ''' <summary>
    ''' Stays True until the end of the first part of `Form1_Load`, where it is set to False.
    ''' </summary>
    Public _load As Boolean = True

    Public Dokumenty_MT940_Wyciagi As JK_MT940_Wyciagi = New JK_MT940_Wyciagi
    Public Dokumenty_MT940_Wyciagi_Pozycje As New List(Of JK_MT940_Pozycja_Element)

    Public _Acc_OObId As Integer = -1

    Private ID_KOD_Produktu As New Dictionary(Of String, String)
    ''' <summary>
    ''' The product ids and codes below stay empty until `Form1_Load` fills them from the saved
    ''' parameters; they are trimmed on the way in.
    ''' </summary>
    Private Id_Produktu_95 As String = ""
    Private Kod_Produktu_95 As String = ""
    Private Id_Produktu_98 As String = ""
    Private Kod_Produktu_98 As String = ""
    Private Id_Produktu_ON As String = ""
    Private Kod_Produktu_ON As String = ""
    Private Id_Produktu_LPG As String = ""
    Private Kod_Produktu_LPG As String = ""

    Private Typ_Dokumentu_Paragon As Boolean = True

    Private enc As System.Text.Encoding = System.Text.Encoding.Default
    Public Sub New()
        ' To wywołanie jest wymagane przez projektanta.
        InitializeComponent()

        ' Each label here is also the key that `Form1_Load` reads back with `Rejestr_Odczytaj`
        ' (the product ids and codes, and the polling intervals), so renaming a parameter here
        ' requires the same change there. The second argument is the default value and the third
        ' is the group.
        MyApp_Par_Dodatkowe.AddNew("Wymagane moduły Optimy <KB;KB+;HA;HA+;KP;KH;KH+>", "KB;HA", "", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Symbol dokumentu przychodowego", "KP", "Ustawienia KB", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Symbol dokumentu rozchodowego", "KW", "Ustawienia KB", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Czy podstawiać kwotę gotówki przy zapłacie", "Tak", "Ustawienia KB", {"Tak", "Nie"}, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Symbol dokumentu Paragon", "PA", "Ustawienia HA", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Symbol dokumentu Faktura", "FA", "Ustawienia HA", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Numer ID magazynu towarów", "1", "Ustawienia HA", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Kod atrybutu kontrahenta dla numeru samochodu", "Nr_Samochodu", "Ustawienia HA", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Kod atrybutu dokumentu dla numeru samochodu", "Nr_Samochodu", "Ustawienia HA", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Czy generować dokumenty do bufora", "Tak", "Ustawienia HA", {"Tak", "Nie"}, Nothing)

        MyApp_Par_Dodatkowe.AddNew("Id produktu (95)", "01", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Kod produktu (95)", "Plaiwo 95", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Id produktu (98)", "02", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Kod produktu (98)", "Paliwo 98", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Id produktu (ON)", "03", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Kod produktu (ON)", "Olej napędowy", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Id produktu (LPG)", "04", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Kod produktu (LPG)", "Gaz LPG", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Co ile sekund sprawdzać pliki KAS", "10", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Ścieżka do nowych plików KAS", "C:\JK_Tankomaty\Nowe", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Ścieżka do zapisanych plików KAS", "C:\JK_Tankomaty\Zapisane", "Pliki KAS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Co ile dni kasować pliki z folderu zapisane pliki KAS", "7", "Pliki KAS", Nothing, Nothing)

        MyApp_Par_Dodatkowe.AddNew("Co ile sekund sprawdzać pliki TRS", "10", "Pliki TRS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Ścieżka do nowych plików TRS", "C:\JK_Tankomaty\Nowe", "Pliki TRS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Ścieżka do zapisanych plików TRS", "C:\JK_Tankomaty\Zapisane", "Pliki TRS", Nothing, Nothing)
        MyApp_Par_Dodatkowe.AddNew("Co ile dni kasować pliki z folderu zapisane pliki TRS", "7", "Pliki TRS", Nothing, Nothing)

        JK_Dodaj_Handler_MouseEnter_Leave(Me)

        _Wspolpraca_Z_Optima = True
        _Sprawdzac_Wersje = False
        ' After this call the code treats `Tag = False` as a failed connection setup and
        ' terminates the application at once with `End`.
        Ustal_Connection(Me, "KB;KP", True)
        If Me.Tag = False Then
            End
        End If

        ' The goods grid query built in `Form1_Load` calls `dbo.JK_EAN_x` and applies
        ' `dbo.JK_DostepneMagTwr`, so these run before the form loads. A failed table setup also
        ' ends the process.
        Dodaj_Funkcje_SQL_JK_EANx("")
        Dodaj_Funkcje_SQL_JK_DostepneMagTwr("")
        If Dodaj_Tabele_JK_Tankomaty() = False Then
            End
        End If

        oo()
    End Sub


    Private Function Dodaj_Tabele_JK_Tankomaty() As Boolean
        ' Starts as False so that any early `Exit Function` after a failed step reports failure,
        ' which makes the constructor end the application.
        Dodaj_Tabele_JK_Tankomaty = False

        Dim baza As String
        ' Extracts the database name from the connection string; for example "Data
        ' Source=S;Initial Catalog=ABC;User ID=u" gives "ABC;User ID=u", and the split on ";" then
        ' leaves "ABC". The string must contain "Initial Catalog=", because otherwise `InStr`
        ' returns 0, which `Mid` rejects as a start position.
        baza = Mid(Connection_Baza.ConnectionString, InStr(Connection_Baza.ConnectionString, "Initial Catalog=")).Replace("Initial Catalog=", "")
        baza = baza.Split(";")(0)

        ' The flag key combines the database name and the application version, so the schema
        ' update runs once per database per version. "Tak" is stored only after every step
        ' succeeds, so a failed run is retried at the next start.
        If Rejestr_OdczytajPath_DopiszJakNieMa("Aktualizacje tabel", "Aktualizacja tabeli JK_Tankomaty [" & baza & "] " & My.Application.Info.Version.ToString, "Nie").ToString.Trim.ToUpper = "NIE" Then
            JK_Form_Aktualizacja_Tabel_AddInfo("Aktualizacja tabeli JK_Tankomaty...", False)
            If Tabela_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_ID") = -1 Then Exit Function
            ' Lets pending window messages, such as progress text repaints, be processed between
            ' the schema steps.
            Application.DoEvents()
            ' `JK_Tankomaty_Typ` defaults to 1; `WywolajZaplac` later sets it to 2 for rows that
            ' have been paid.
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_Typ", "[int]", False, "1") = -1 Then Exit Function
            Application.DoEvents()
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_Guid", "[nvarchar](250)", True, "''") = -1 Then Exit Function
            Application.DoEvents()
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_TwrID", "[int]", True, "''") = -1 Then Exit Function
            Application.DoEvents()
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_ID_Produktu", "[int]", True, "''") = -1 Then Exit Function
            Application.DoEvents()
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_Dystrybutor", "[nvarchar](50)", True, "''") = -1 Then Exit Function
            Application.DoEvents()
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_Towar", "[nvarchar](250)", True, "''") = -1 Then Exit Function
            Application.DoEvents()
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_Ilosc", "[numeric](18,4)", False, "''") = -1 Then Exit Function
            Application.DoEvents()
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_Cena", "[numeric](18,4)", False, "''") = -1 Then Exit Function
            Application.DoEvents()
            If Tabela_Kolumna_Zmien_Dodaj_Jak_Nie_Ma("dbo", baza, "JK_Tankomaty", "JK_Tankomaty_Wartosc", "[numeric](18,4)", False, "''") = -1 Then Exit Function
            Application.DoEvents()
            JK_Form_Aktualizacja_Tabel_AddInfo("Zakończono aktualizację tabeli JK_Tankomaty.", False)
            Rejestr_ZapiszPath("Aktualizacje tabel", "Aktualizacja tabeli JK_Tankomaty [" & baza & "] " & My.Application.Info.Version.ToString, "Tak", False)

            JK_Form_Aktualizacja_Tabel_Zamknij_Okno()
        End If

        Dodaj_Tabele_JK_Tankomaty = True
    End Function

#Region "Form1 Load"


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SS_Dolny.Visible = True
        SS_Gorny.Visible = True
        _Czy_Wersja_Demo = _Czy_Wersja_Demo
        _Licencja_WersjaNr = _Licencja_WersjaNr
        Rejestr_Zapisz("Parametry2", JK_Kr(JK_Kr(Now.ToString & 12345, True, ""), True, ""), False)

        Label_Kwota_Razem.Text = "0,00"
        My.Application.DoEvents()
        _load = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""

        Id_Produktu_95 = Rejestr_Odczytaj("Id produktu (95)", False).ToString.Trim
        Kod_Produktu_95 = Rejestr_Odczytaj("Kod produktu (95)", False).ToString.Trim
        Id_Produktu_98 = Rejestr_Odczytaj("Id produktu (98)", False).ToString.Trim
        Kod_Produktu_98 = Rejestr_Odczytaj("Kod produktu (98)", False).ToString.Trim
        Id_Produktu_ON = Rejestr_Odczytaj("Id produktu (ON)", False).ToString.Trim
        Kod_Produktu_ON = Rejestr_Odczytaj("Kod produktu (ON)", False).ToString.Trim
        Id_Produktu_LPG = Rejestr_Odczytaj("Id produktu (LPG)", False).ToString.Trim
        Kod_Produktu_LPG = Rejestr_Odczytaj("Kod produktu (LPG)", False).ToString.Trim

        ' The text is converted implicitly to Integer, so a non-numeric value throws here. For
        ' example "10" gives a 10000 ms interval, while 0 or a negative value leaves the timer
        ' disabled.
        Dim co_ile_KAS As Integer = Rejestr_Odczytaj("Co ile sekund sprawdzać pliki KAS", False).ToString.Trim

        If co_ile_KAS > 0 Then
            Timer_Odczyt_Plikow_KAS.Enabled = True
            Timer_Odczyt_Plikow_KAS.Interval = co_ile_KAS * 1000
        Else
            Timer_Odczyt_Plikow_KAS.Enabled = False
        End If

        ' Uses the same rules as the KAS timer above, applied to the TRS interval parameter.
        Dim co_ile_TRS As Integer = Rejestr_Odczytaj("Co ile sekund sprawdzać pliki TRS", False).ToString.Trim
        If co_ile_TRS > 0 Then
            Timer_Odczyt_Plikow_TRS.Enabled = True
            Timer_Odczyt_Plikow_TRS.Interval = co_ile_TRS * 1000
        Else
            Timer_Odczyt_Plikow_TRS.Enabled = False
        End If

        JK_DoubleBuffered(FlowLayoutPanel1)
        JK_DoubleBuffered(DGV_Pozycje)
        JK_DoubleBuffered(DGV_Zap)
        JK_DoubleBuffered(SplitContainer1)
        JK_DoubleBuffered(SplitContainer2)



        Dim DGV_Kol As New JKDGV_Class.Kolumny_Class
        With DGV_Kol
            ' Each column pairs a SQL select expression and alias with its grid header; only the
            ' columns marked visible show by default.
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = True, .DGV_WrapMode = True, .SQL_DataColumn_Select = "twr_kod", .SQL_DataColumn_Alias = "Towar", .DGV_ColumnHeaderText = "Kod towaru"})
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = False, .SQL_DataColumn_Select = "twr_ean", .SQL_DataColumn_Alias = "twr_ean", .DGV_ColumnHeaderText = "EAN"})
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = False, .SQL_DataColumn_Select = "Twr_KodDostawcy", .SQL_DataColumn_Alias = "Twr_KodDostawcy", .DGV_ColumnHeaderText = "Kod u dostawcy"})
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = False, .SQL_DataColumn_Select = "Twr_NumerKat", .SQL_DataColumn_Alias = "Twr_NumerKat", .DGV_ColumnHeaderText = "Numer katalogowy"})
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = True, .DGV_CellAlignment = DataGridViewContentAlignment.BottomRight, .DGV_WrapMode = True, .SQL_DataColumn_Select = "twr_nazwa", .SQL_DataColumn_Alias = "twr_nazwa", .DGV_ColumnHeaderText = "Nazwa towaru"})
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = False, .SQL_DataColumn_Select = "Twr_twrID", .SQL_DataColumn_Alias = "Twr_TwrID", .DGV_ColumnHeaderText = "Twr_twrID"})
            ' Joins the main EAN with the extra codes, adding a space after each semicolon of the
            ' function result so the cell can wrap. For example, main EAN "123" and function
            ' result "456;789" give "123;456; 789".
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = False, .SQL_DataColumn_Select = "case when twr_ean<>'' then twr_ean + ';' else '' end + replace(dbo.JK_EAN_x(CDN.Towary.Twr_TwrId),';','; ')", .SQL_DataColumn_Alias = "Eany", .DGV_WrapMode = True, .DGV_ColumnHeaderText = "EAN-y"})
            ' Takes the price of the price number assigned to the item in `Twr_TwCNumer`, picking
            ' one row from `CDN.TwrCeny`.
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = True, .SQL_DataColumn_Select = "(SELECT top(1) TwC_Wartosc FROM CDN.TwrCeny where TwC_TwrID = Twr_TwrId AND TwC_TwCNumer = Twr_TwCNumer )", .SQL_DataColumn_Alias = "Cena", .DGV_WrapMode = False, .DGV_ColumnHeaderText = "Cena", .DGV_Display_Format = "# ### ##0.00", .DGV_CellAlignment = DataGridViewContentAlignment.MiddleRight})
            ' Negative availability is shown as 0.
            .AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = False, .SQL_DataColumn_Select = " ( select case when Dostepne < 0 then 0 else Dostepne end ) ", .SQL_DataColumn_Alias = "Dostepne", .DGV_WrapMode = False, .DGV_ColumnHeaderText = "Dostępne", .DGV_Display_Format = "# ### ##0.00", .DGV_CellAlignment = DataGridViewContentAlignment.MiddleRight})
        End With

        ' The source is every item cross-applied with its availability in warehouse 1 as of now,
        ' and the filter keeps only goods with nonzero availability and nonzero price.
        JKDGV_Towary = New JKDGV_Class(DGV_Towary, DGV_Kol, Nothing, Button_Towary_Filtruj, Button_Towary_FiltrujKasuj, TextBox2, Nothing, Button_Odswiez, True, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "cdn.towary cross apply dbo.JK_DostepneMagTwr(getdate(), 1, twr_twrid) ", "Dostepne <> 0 and Cena <> 0", "Towar", False, -1, Nothing, Nothing)
        ' Hides the delete, add, copy and edit context-menu items, so the goods grid is only used
        ' for browsing and picking.
        JKDGV_Towary.Ukryj_Menu("TSMI_Cells_Usun")
        JKDGV_Towary.Ukryj_Menu("TSMI_Cells_UsunZaznaczone")
        JKDGV_Towary.Ukryj_Menu("TSMI_Cells_Dodaj")
        JKDGV_Towary.Ukryj_Menu("TSMI_Cells_DodajKopie")
        JKDGV_Towary.Ukryj_Menu("TSMI_Cells_Edytuj")
        JKDGV_Towary.WierszSumowania_Ukryj()
        JKDGV_Towary.Odswiez_DGV(Nothing)


        Wczytaj_Tankomaty()
    End Sub
#End Region '-Form1 Load--------------------------------------------------------------------------------------------------

    Private Sub WywolajZaplac(Czy_Gotowka As Boolean, Czy_Paragon As Boolean)
        ' The total is read back from the label text: spaces are removed and dots become commas,
        ' so "1 234.50" turns into "1234,50" before `CDbl` converts it using the current culture.
        Dim f As New Form_Zaplac(JK_TextBox_NIP.Text.Trim, TextBox_NrSamochodu.Text.Trim, CDbl(Label_Kwota_Razem.Text.Replace(" ", "").Replace(".", ",")), Czy_Gotowka, Czy_Paragon)
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim guidy As String = ""
            For Each row As DataGridViewRow In DGV_Pozycje.Rows
                ' Collects the Guid of every position row as a quoted SQL literal; `& ""` turns a
                ' missing value into an empty string, and single quotes are doubled.
                guidy &= "'" & Replace(row.Cells("DGV_Pozycje_Guid").Value & "", "'", "''") & "',"
            Next

            ' The closing '-1' absorbs the trailing comma and keeps the IN list non-empty when
            ' there are no rows. Two rows with Guids a and b give 'a','b','-1'.
            guidy &= "'-1'"

            ' The document is created from the dialog's data before the dispenser rows are marked,
            ' so the status update follows `Dodaj_HA`.
            Dodaj_HA(f)

            ' Sets status 2 on the `JK_Tankomaty` rows whose Guids were listed, then
            ' `Zakoncz_Dokument` runs.
            Tabela_WykonajPolecenie("update dbo.JK_Tankomaty set JK_Tankomaty_Typ = 2 where JK_Tankomaty_Guid in (" & guidy & ") ", False, 0)
            Zakoncz_Dokument()
        Else
            oo()
        End If
    End Sub

End Class
