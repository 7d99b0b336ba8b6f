' Polls a folder for .kas files whose names carry the dispenser, product, quantity and price of a
' fuelling, writes each one as a row into dbo.JK_Tankomaty and moves the file to an archive
' folder. It then reloads the dispenser view with Wczytaj_Tankomaty. The goods and fuelling tabs
' share the DGV_Pozycje grid: goods are added from DGV_Towary, quantities are edited in place, and
' rows are deleted. Adding a good, ending a cell edit and deleting a row each recompute
' Label_Kwota_Razem from the grid's Wartosc cells.
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Bibliotekax_4.JK_Module1


Partial Public Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta


    ''' <summary>
    ''' Both folder paths come from the registry on every tick. A failure to list the new-files
    ''' folder happens outside the per-file Try, so it is not handled inside this method.
    ''' </summary>
    Private Sub Timer_Odczyt_Plikow_KAS_Tick(sender As Object, e As EventArgs) Handles Timer_Odczyt_Plikow_KAS.Tick
        Dim Nowe_Pliki_Path As String = JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Ścieżka do nowych plików KAS", False).ToString.Trim
        Dim Zapamietane_Pliki_Path As String = JK_Bibliotekax_4.JK_Rejestry.Rejestr_Odczytaj("Ścieżka do zapisanych plików KAS", False).ToString.Trim
        ' The goods table is read once per tick and then filtered in memory for each file, so
        ' goods added during a tick are not seen until the next tick.
        Dim Tab As DataTable = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select("Twr_TwrID, Twr_Kod", "cdn.towary", "", "", False, 0)
        Dim Row() As DataRow
        Dim Nazwa_Pliku As String 'nazwa odczytanego pliku
        Dim Dane As String
        Dim Kolumny As String
        ' Only the top level of the folder is searched. Every processed file is deleted from it,
        ' so each file is imported once unless its move fails.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(Nowe_Pliki_Path, FileIO.SearchOption.SearchTopLevelOnly, "*.kas")
            Try
                Dane = "1," 'w pierwszej kolumnie zawsze 1
                ' A new GUID is created for each file so that its inserted row can be found and
                ' deleted again if the archive move fails.
                Dim Guid_Pozycji As String = "Pozycja_" & Guid.NewGuid.ToString
                Dane &= "'" & Guid_Pozycji & "'," '2. kolumna: GUID
                ' The file name is read by position: characters 1-2 are the dispenser, 3-4 the
                ' product id, 5-10 the quantity in hundredths and 18-21 the price in hundredths.
                ' For example, "001234" is 12.34 and "0599" is 5.99, so the amount is 12.34 × 5.99
                ' = 73.9166, rounded away from zero to 73.92.
                Nazwa_Pliku = Path.GetFileName(foundFile).Trim

                'Szukanie ID Towaru
                Select Case Mid(Nazwa_Pliku, 3, 2)
                    ' The two product characters are compared as text with the Id_Produktu
                    ' constants, and the matching product code is used to look up the goods row.
                    Case Id_Produktu_95
                        Row = Tab.Select(" Twr_Kod = '" & Kod_Produktu_95.Trim & "' ")
                    Case Id_Produktu_98
                        Row = Tab.Select(" Twr_Kod = '" & Kod_Produktu_98.Trim & "' ")
                    Case Id_Produktu_ON
                        Row = Tab.Select(" Twr_Kod = '" & Kod_Produktu_ON.Trim & "' ")
                    Case Id_Produktu_LPG
                        Row = Tab.Select(" Twr_Kod = '" & Kod_Produktu_LPG.Trim & "' ")
                End Select
                ' The first matching goods row supplies the id. If no row matches, the error goes
                ' to the outer Catch before any insert, so the file stays where it is and is tried
                ' again on the next tick.
                Dane &= Row(0).Item("Twr_TwrID") & ","

                '4. kolumna: ID produktu tankomatu
                Dane &= "'" & CInt(Mid(Nazwa_Pliku, 3, 2)) & "',"
                '5. kolumna: Kod produktu
                Select Case Mid(Nazwa_Pliku, 3, 2)
                    Case Id_Produktu_95
                        ' Any single quotes in the product code are doubled so the code fits
                        ' inside the quoted SQL literal.
                        Dane &= "'" & Kod_Produktu_95.Trim.Replace("'", "''") & "',"
                    Case Id_Produktu_98
                        Dane &= "'" & Kod_Produktu_98.Trim.Replace("'", "''") & "',"
                    Case Id_Produktu_ON
                        Dane &= "'" & Kod_Produktu_ON.Trim.Replace("'", "''") & "',"
                    Case Id_Produktu_LPG
                        Dane &= "'" & Kod_Produktu_LPG.Trim.Replace("'", "''") & "',"
                End Select
                '6. kolumna: dystrybutor
                Dane &= CInt(Mid(Nazwa_Pliku, 1, 2)) & ","
                '7. kolumna: Ilość
                Dane &= (CInt(Mid(Nazwa_Pliku, 5, 6)) / 100).ToString.Replace(",", ".") & ","
                '8. kolumna: CENA
                Dane &= (CInt(Mid(Nazwa_Pliku, 18, 4)) / 100).ToString.Replace(",", ".") & ","
                '9. kolumna: KWOTA
                Dane &= Math.Round((CInt(Mid(Nazwa_Pliku, 5, 6)) / 100) * (CInt(Mid(Nazwa_Pliku, 18, 4)) / 100), 2, MidpointRounding.AwayFromZero).ToString.Replace(",", ".")
                ' This column list must follow the order of the nine values built above. Decimal
                ' commas in those values were replaced by dots so SQL reads them as numbers
                ' whatever the culture's separator.
                Kolumny = "JK_Tankomaty_Typ, JK_Tankomaty_Guid, JK_Tankomaty_TwrID, JK_Tankomaty_ID_Produktu, JK_Tankomaty_Towar, JK_Tankomaty_Dystrybutor, JK_Tankomaty_Ilosc, JK_Tankomaty_Cena, JK_Tankomaty_Wartosc"
                Tabela_WykonajPolecenie("Insert into dbo.JK_Tankomaty (" & Kolumny & ") values (" & Dane & ")", False, 0)
                oo()

                ' When the copy or delete fails, the row is taken back and the error goes to the
                ' outer handler: the file stays in the folder and is read again on the next tick.
                Try
                    ' An archived file with the same name is overwritten. The source is deleted
                    ' only after the copy succeeds, so the file is never lost from both folders.
                    File.Copy(foundFile, JK_LastChar(Zapamietane_Pliki_Path, "\") & Nazwa_Pliku, True)
                    File.Delete(foundFile)
                Catch ex As Exception
                    Tabela_WykonajPolecenie("Delete from dbo.JK_Tankomaty where JK_Tankomaty_Guid = '" & Guid_Pozycji & "'", False, 0)
                    Throw
                End Try
            Catch ex As Exception
                ' An error is reported for this file only, and the loop goes on with the next
                ' file.
                _Bledy_Obsluga_Komunikatow_Catch("Błąd odczytu pliku KAS", ex, JK_Bibliotekax_4.JK_Funkcje_Graficzne._Tlo.Czerwone, JK_Bibliotekax_4.JK_Funkcje_Graficzne._Ikona.Blad)
            End Try
        Next

        ' The reload runs after the loop, even when no file was found.
        Wczytaj_Tankomaty()
    End Sub

    Private Sub Timer_Odczyt_Plikow_TRS_Tick(sender As Object, e As EventArgs) Handles Timer_Odczyt_Plikow_TRS.Tick

    End Sub

#Region "Zakładka Towary"
    ''' <summary>
    ''' Clearing the filter reuses the refresh button's click handler instead of repeating its
    ''' logic.
    ''' </summary>
    Private Sub Button_Towary_FiltrujKasuj_Click(sender As Object, e As EventArgs) Handles Button_Towary_FiltrujKasuj.Click
        Button_Odswiez.PerformClick()
    End Sub

    Private Sub DGV_Towary_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Towary.CellDoubleClick
        Dodaj_Towar()
    End Sub

    Private Sub Button_Dodaj_Towar_do_Dokumentu_Click(sender As Object, e As EventArgs) Handles Button_Dodaj_Towar_do_Dokumentu.Click
        Dodaj_Towar()
    End Sub

    ''' <summary>
    ''' Only the row of the first selected cell is used. A row is added only when its Dostepne value
    ''' is a positive number. The total is recomputed even when nothing was added.
    ''' </summary>
    Private Sub Dodaj_Towar()
        'Jeżeli dany towar jest dostępny to go dodaje
        Dim RowIndex As Integer
        If DGV_Towary.SelectedCells.Count > 0 Then
            ' If() evaluates only one branch, so a DBNull value is never compared with zero.
            If If(IsDBNull(DGV_Towary.Rows(DGV_Towary.SelectedCells.Item(0).RowIndex).Cells("Dostepne").Value), False, DGV_Towary.Rows(DGV_Towary.SelectedCells.Item(0).RowIndex).Cells("Dostepne").Value > 0) Then
                RowIndex = DGV_Pozycje.Rows.Add(1)
                ' A Nothing GUID marks a row that was not added from a dispenser control, so
                ' deleting it later skips the control lookup.
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Guid").Value = Nothing
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_TwrID").Value = DGV_Towary.Rows(DGV_Towary.SelectedCells.Item(0).RowIndex).Cells("Twr_TwrID").Value
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Dystrybutor").Value = ""
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Towar").Value = DGV_Towary.Rows(DGV_Towary.SelectedCells.Item(0).RowIndex).Cells("Towar").Value & vbCrLf & DGV_Towary.Rows(DGV_Towary.SelectedCells.Item(0).RowIndex).Cells("twr_nazwa").Value
                ' A new row starts at quantity 1, so its value equals the price until the quantity
                ' is edited.
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Ilosc").Value = 1
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Cena").Value = DGV_Towary.Rows(DGV_Towary.SelectedCells.Item(0).RowIndex).Cells("Cena").Value
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Wartosc").Value = DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Ilosc").Value * DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Cena").Value
                ' Only the quantity cell is made editable, and it is highlighted green.
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Ilosc").ReadOnly = False
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Ilosc").Style.BackColor = Color.LawnGreen
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Ilosc").Style.SelectionBackColor = Color.LawnGreen
                DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Ilosc").Style.ApplyStyle(DGV_Pozycje.Rows(RowIndex).Cells("DGV_Pozycje_Ilosc").Style)

                DGV_Pozycje.ClearSelection()
            End If
        End If

        'Sumuje wartość tankowania
        Dim Wartosc As Double = 0
        For Each row As DataGridViewRow In DGV_Pozycje.Rows
            Wartosc += row.Cells("DGV_Pozycje_Wartosc").Value
        Next
        Label_Kwota_Razem.Text = Format(Wartosc, "# ### ##0.00")

    End Sub

    Private Sub DGV_Towary_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Towary.SelectionChanged
        ' The add button follows the selection, so Dodaj_Towar can be called from it only while a
        ' cell is selected.
        Button_Dodaj_Towar_do_Dokumentu.Enabled = (DGV_Towary.SelectedCells.Count > 0)
    End Sub
#End Region

#Region "Zakładka Tankowanie"
    Private Sub Button_Kasuj_NrSamochodu_Click(sender As Object, e As EventArgs) Handles Button_Kasuj_NrSamochodu.Click
        TextBox_NrSamochodu.Text = ""
    End Sub

    Private Sub JK_TextBox_NIP_TextBox_Validating(e As EventArgs) Handles JK_TextBox_NIP.Event_TextBox_Validating
        ' The warning icon shows only for non-empty text whose untrimmed length is not 10. Empty
        ' text hides it.
        JK_TextBox_NIP.Validated_PictureBox_Visible = (JK_TextBox_NIP.Text.Trim <> "") And (JK_TextBox_NIP.Text.Length <> 10)
    End Sub

    Private Sub DGV_Pozycje_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Pozycje.CellEndEdit
        ' Dots are turned into commas before CDbl, so this parse expects a comma decimal culture.
        ' For example, "2.5" becomes 2.5 and is stored as the string "2,50".
        DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Ilosc").Value = Format(CDbl(DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Ilosc").Value.ToString.Replace(".", ",")), "######0.00").Trim
        ' The stored quantity string is multiplied by the price through implicit conversion to a
        ' number.
        DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Wartosc").Value = DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Ilosc").Value.ToString.Replace(".", ",") * DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Cena").Value

        'Suma
        Dim Wartosc As Double = 0
        For Each row As DataGridViewRow In DGV_Pozycje.Rows
            Wartosc += row.Cells("DGV_Pozycje_Wartosc").Value
        Next
        Label_Kwota_Razem.Text = Format(Wartosc, "# ### ##0.00")
        DGV_Pozycje.ClearSelection()
    End Sub

    Private Sub DGV_Pozycje_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Pozycje.CellContentClick
        ' Clicks in any column other than the delete column are ignored.
        If DGV_Pozycje.Columns("DGV_Pozycje_Kasuj").Index = e.ColumnIndex Then
            ' A row with a GUID came from a dispenser control named by that GUID. Find searches
            ' nested controls by name, and the first control found has its selected state reset to
            ' unmarked.
            If Not IsNothing(DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Guid").Value) Then
                Dim CTRL() As Control = FlowLayoutPanel1.Controls.Find(CStr(DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Guid").Value), True)
                If CTRL.Length > 0 Then
                    With CType(CTRL(0), Tankomat1)
                        .PictureBox_Zaznaczony.Tag = False
                        .PictureBox_Zaznaczony.Image = My.Resources.Resources.Puste_32x32
                        .BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
                    End With
                End If
            End If
            ' The row is removed only after its control has been unmarked, and the total is then
            ' recomputed from the remaining rows.
            DGV_Pozycje.Rows.RemoveAt(e.RowIndex)

            'Sumuje
            Dim Wartosc As Double = 0
            For Each row As DataGridViewRow In DGV_Pozycje.Rows
                Wartosc += row.Cells("DGV_Pozycje_Wartosc").Value
            Next
            Label_Kwota_Razem.Text = Format(Wartosc, "# ### ##0.00")
            DGV_Pozycje.ClearSelection()
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            ' When checked, the filter is cleared so all goods are shown. When unchecked, only
            ' goods that are available and have a non-zero price are shown. The grid is then
            ' reloaded.
            JKDGV_Towary.DataSource_Where = ""
        Else
            JKDGV_Towary.DataSource_Where = "Dostepne <> 0 and Cena <> 0"
        End If
        JKDGV_Towary.Odswiez_DGV(Nothing)
    End Sub
#End Region

End Class
