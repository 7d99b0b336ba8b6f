' Lets the user pick a contractor from a filterable grid built over CDN.Kontrahenci, and hands its
' ID and NIP back to the caller through public fields and DialogResult. Form_KNT_Load builds the
' column list and FROM clause and gives them, with the grid and filter controls, to JKDGV_Class.
' Filtering and clearing reload the grid through Wczytaj_DGV_KNT. Picking a row by button,
' double-click or Enter closes with OK, and Escape closes with Cancel. Dodaj and Edycja open
' Form_Nowy_KNT, filled in from grid cells that are looked up by the aliases set at load, so
' renaming an alias breaks those lookups.
Imports JK_Bibliotekax_4.JKDGV_Class
Imports JK_Bibliotekax_4.JKDGV_Class.Kolumny_Class
Imports JK_Bibliotekax_4.ModuleJKDostep_Win
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4

Public Class Form_KNT

    ''' <summary>
    ''' -1 means no contractor was chosen, and the Cancel paths reset it to that. Callers read it
    ''' after the dialog closes.
    ''' </summary>
    Public _KntID As Integer = -1
    Public _NIP As String = ""

    Private _Nazwa As String = ""
    Private _Miasto As String = ""
    Private _Kod_P As String = ""
    Private _Ulica As String = ""
    Private _Domu As String = ""
    Private _Lokalu As String = ""
    ''' <summary>
    ''' Button_Dodaj uses this as the starting vehicle number, so a caller may set it before showing
    ''' the form. On OK it is overwritten with the value typed in the sub-form.
    ''' </summary>
    Public _NrSamochodu As String = ""

    ''' <summary>
    ''' Stays True until the end of Form_KNT_Load, so selection changes raised while the grid is
    ''' first built leave the Wybierz and Edycja buttons alone.
    ''' </summary>
    Private _Load As Boolean = True

    Private JKDGV_Knt As JK_Bibliotekax_4.JKDGV_Class

    Private Sub Form_KNT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' PerformClick only raises Click on an enabled, visible button, so Escape behaves
                ' exactly like pressing Zamknij.
                Button_Zamknij.PerformClick()
        End Select
    End Sub

    Private Sub Form_KNT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SS_Gorny.Visible = True
        SS_Dolny.Visible = False

        Me.BackgroundImage = My.Resources.Szary

        Dim _Kolumny As New Kolumny_Class

        Dim _Kolumna As New Kolumna_Class
        With _Kolumna
            .DGV_DomyslnieWidoczna = False
            .SQL_DataColumn_Select = "Knt_KntID"
            ' The aliases become grid column names, and Button_Wybierz, Button_Dodaj and
            ' Button_Edycja read cells by them ("KntID", "NIP", and so on).
            .SQL_DataColumn_Alias = "KntID"
            .DGV_ColumnHeaderText = "KntID"
        End With
        _Kolumny.AddNew(_Kolumna)

        _Kolumna = New Kolumna_Class
        With _Kolumna
            .DGV_DomyslnieWidoczna = True
            .SQL_DataColumn_Select = "Knt_NIP"
            .SQL_DataColumn_Alias = "NIP"
            .DGV_ColumnHeaderText = "NIP"
        End With
        _Kolumny.AddNew(_Kolumna)

        _Kolumna = New Kolumna_Class
        With _Kolumna
            .DGV_DomyslnieWidoczna = True
            .DGV_WrapMode = True
            ' Joins the three name parts with spaces and trims the right end. Example: 'A', 'B'
            ' and '' give 'A B '; after rtrim this becomes 'A B'.
            .SQL_DataColumn_Select = "(select rtrim(Knt_Nazwa1 + ' ' + Knt_Nazwa2 + ' ' + Knt_Nazwa3))"
            .SQL_DataColumn_Alias = "Nazwa"
            .DGV_ColumnHeaderText = "Nazwa"
        End With
        _Kolumny.AddNew(_Kolumna)

        _Kolumna = New Kolumna_Class
        With _Kolumna
            .DGV_DomyslnieWidoczna = True
            .DGV_WrapMode = False
            .SQL_DataColumn_Select = "Knt_Kod"
            .SQL_DataColumn_Alias = "Knt_Kod"
            .DGV_ColumnHeaderText = "Kod kontrahenta"
        End With
        _Kolumny.AddNew(_Kolumna)

        _Kolumna = New Kolumna_Class
        With _Kolumna
            .DGV_DomyslnieWidoczna = True
            .DGV_WrapMode = True
            ' Adds " / NrLokalu" only when the flat number is not empty. Example: '00-001', 'X',
            ' 'Y', '5' and '' give '00-001 X, Y 5'; with '3' as the flat number they give '00-001
            ' X, Y 5 / 3'.
            .SQL_DataColumn_Select = "(select rtrim(Knt_KodPocztowy + ' ' + Knt_Miasto + ', '+ Knt_Ulica + ' ' + Knt_NrDomu + case when Knt_NrLokalu<>'' then ' / ' + Knt_NrLokalu else '' end))"
            .SQL_DataColumn_Alias = "Adres"
            .DGV_ColumnHeaderText = "Adres"
        End With
        _Kolumny.AddNew(_Kolumna)

        _Kolumna = New Kolumna_Class
        With _Kolumna
            .DGV_DomyslnieWidoczna = True
            .DGV_WrapMode = True
            ' Comes from the derived table x defined in _Table_From.
            .SQL_DataColumn_Select = "x.NrSamochodu"
            .SQL_DataColumn_Alias = "NrSamochodu"
            .DGV_ColumnHeaderText = "Nr Samochodu"
        End With
        _Kolumny.AddNew(_Kolumna)

        ' The address parts, hidden, for the edit form's fields.
        For Each Pole In {"Knt_Miasto", "Knt_KodPocztowy", "Knt_Ulica", "Knt_NrDomu", "Knt_NrLokalu"}
            ' These hidden columns carry the separate address fields, which Button_Edycja copies
            ' into the edit form; the visible Adres column only has them joined together.
            _Kolumny.AddNew(New Kolumna_Class With {.DGV_DomyslnieWidoczna = False, .SQL_DataColumn_Select = Pole, .SQL_DataColumn_Alias = Pole, .DGV_ColumnHeaderText = Pole})
        Next

        ' For each contractor, the cross apply picks the text value of one attribute whose
        ' definition code is 'XML_HASLO' and whose subject type is 1. If there is none, isnull
        ' turns it into an empty string, so NrSamochodu is never NULL.
        Dim _Table_From As String = "CDN.Kontrahenci " &
                                    "cross apply (select isnull( (SELECT top(1) CDN.KntAtrybuty.KnA_WartoscTxt " &
                                    " FROM CDN.KntAtrybuty INNER JOIN CDN.DefAtrybuty ON CDN.KntAtrybuty.KnA_DeAId = CDN.DefAtrybuty.DeA_DeAId " &
                                    "WHERE (CDN.DefAtrybuty.DeA_Kod = 'XML_HASLO') AND  (CDN.KntAtrybuty.KnA_PodmiotTyp = 1) " &
                                    "AND (CDN.KntAtrybuty.KnA_PodmiotId = knt_kntid) ),'') as NrSamochodu ) as x"

        ' The grid, columns, filter buttons, search box, refresh button, FROM clause and "Knt_Kod"
        ' are handed to JKDGV_Class, which owns loading and filtering from here on.
        JKDGV_Knt = New JKDGV_Class(DGV_Knt, _Kolumny, Nothing, Button_Filtruj, Button_Filtruj_Kasuj, TextBox_Szukaj, Nothing, Button_Odswiez, True, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _Table_From, Nothing, "Knt_Kod", False, -1, Nothing, Nothing)
        JKDGV_Knt.WierszSumowania_Ukryj()

        _Load = False

    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub


    Private Sub TextBox_Szukaj_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_Szukaj.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            ' Because PerformClick does nothing on a disabled button, Enter with a blank search
            ' box does not reload the grid.
            Button_Filtruj.PerformClick()
        End If
    End Sub

    Private Sub TextBox_Szukaj_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Szukaj.TextChanged
        ' A search box holding only spaces counts as empty, so both filter buttons are disabled.
        If TextBox_Szukaj.Text.Trim <> "" Then
            Button_Filtruj.Enabled = True
            Button_Filtruj_Kasuj.Enabled = True
        Else
            Button_Filtruj.Enabled = False
            Button_Filtruj_Kasuj.Enabled = False
        End If
    End Sub

    Private Sub DGV_KNT_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Knt.CellDoubleClick
        Button_Wybierz.PerformClick()
    End Sub

    Private Sub DGV_KNT_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Knt.SelectionChanged
        If _Load = True Then

        Else
            ' Select and Edit are only enabled while at least one cell is selected.
            If DGV_Knt.SelectedCells.Count > 0 Then
                Button_Wybierz.Enabled = True
                Button_Edycja.Enabled = True
            Else
                Button_Wybierz.Enabled = False
                Button_Edycja.Enabled = False
            End If
        End If
    End Sub

    Private Sub Button_Filtruj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Filtruj.Click
        Wczytaj_DGV_KNT()
    End Sub

    Private Sub Button_Filtruj_Kasuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Filtruj_Kasuj.Click
        ' Clearing the text also disables both filter buttons through TextChanged. The reload
        ' below still runs, because it is called directly and not through PerformClick.
        TextBox_Szukaj.Text = ""
        Wczytaj_DGV_KNT()
    End Sub

    Private Sub Wczytaj_DGV_KNT()
        JKDGV_Knt.Odswiez_DGV(Nothing)
    End Sub

    Private Sub Button_Wybierz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Wybierz.Click
        If DGV_Knt.SelectedCells.Count > 0 Then
            ' Takes the row of the first selected cell, so it works whichever column the user
            ' clicked.
            _KntID = DGV_Knt.Rows(DGV_Knt.SelectedCells(0).RowIndex).Cells("KntID").Value
            _NIP = DGV_Knt.Rows(DGV_Knt.SelectedCells(0).RowIndex).Cells("NIP").Value

            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            _KntID = -1
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        End If
    End Sub


    Private Sub DGV_KNT_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV_Knt.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            If DGV_Knt.SelectedCells.Count > 0 Then
                ' Goes through the button, so the row is only picked while Wybierz is enabled.
                Button_Wybierz.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This window always closes after the sub-form. OK returns the NIP and the vehicle number
    ''' saved in the sub-form, with the selected row's ID (-1 when no row is selected). Any other
    ''' result returns Cancel with _KntID = -1.
    ''' </summary>
    Private Sub Button_Dodaj_Click(sender As Object, e As EventArgs) Handles Button_Dodaj.Click
        With New Form_Nowy_KNT
            ' The NIP is prefilled from the selected row, or left empty when no cell is selected.
            .JK_TextBox_NIP.Text = If(DGV_Knt.SelectedCells.Count > 0, DGV_Knt.Rows(DGV_Knt.SelectedCells(0).RowIndex).Cells("NIP").Value, "")
            .JK_TextBox_Nr_Samochodu.Text = _NrSamochodu


            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _KntID = If(DGV_Knt.SelectedCells.Count > 0, DGV_Knt.Rows(DGV_Knt.SelectedCells(0).RowIndex).Cells("KntID").Value, -1)
                _NIP = .JK_TextBox_NIP.Text
                _NrSamochodu = .JK_TextBox_Nr_Samochodu.Text
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                _KntID = -1
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
            End If
            ' Runs after this form's Close call, which only sets it to close, so the sub-form's
            ' fields have already been copied into the fields above.
            .Dispose()
        End With
    End Sub

    Private Sub Button_Edycja_Click(sender As Object, e As EventArgs) Handles Button_Edycja.Click
        ' Checks SelectedRows, not SelectedCells, so Edit does nothing unless a whole row is
        ' selected.
        If DGV_Knt.SelectedRows.Count > 0 Then
            _KntID = DGV_Knt.Rows(DGV_Knt.SelectedCells(0).RowIndex).Cells("KntID").Value

            With New Form_Nowy_KNT
                .JK_TextBox_NIP.Text = DGV_Knt.SelectedRows(0).Cells("NIP").Value
                ' "Nazwa" is the joined name expression, not a single database field.
                .JK_TextBox_Nazwa.Text = DGV_Knt.SelectedRows(0).Cells("Nazwa").Value
                .JK_TextBox_Miasto.Text = DGV_Knt.SelectedRows(0).Cells("Knt_Miasto").Value
                .JK_TextBox_Kod_P.Text = DGV_Knt.SelectedRows(0).Cells("Knt_KodPocztowy").Value
                .JK_TextBox_Ulica.Text = DGV_Knt.SelectedRows(0).Cells("Knt_Ulica").Value
                .JK_TextBox_Nr_Domu.Text = DGV_Knt.SelectedRows(0).Cells("Knt_NrDomu").Value
                .JK_TextBox_Nr_Lokalu.Text = DGV_Knt.SelectedRows(0).Cells("Knt_NrLokalu").Value
                .JK_TextBox_Nr_Samochodu.Text = DGV_Knt.SelectedRows(0).Cells("NrSamochodu").Value

                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' Only _NIP is taken back from the edit form. This form stays open, and the
                    ' grid is reloaded so it shows the saved changes.
                    _NIP = .JK_TextBox_NIP.Text

                    Wczytaj_DGV_KNT()

                Else
                End If
                .Dispose()
            End With
        End If
    End Sub
End Class
