' Collects payment of a fixed amount in a modal dialog and returns DialogResult.OK only when the
' data passes its checks. The amount can be split between a cash box and two further payment boxes
' (NumericUpDown_Fpl1, NumericUpDown_Fpl2), and Label_Reszta shows the change. Each value and
' combo handler recomputes the change from Label_DoZaplaty and enables Button_Zapisz when the
' total covers the amount due. Payer and recipient NIP boxes look up the contractor's name and
' address in cdn.Kontrahenci, and side dialogs let the user pick or add a contractor. _Czy_Paragon
' relaxes the contractor checks, and _Load suppresses the combo handlers until loading finishes.
Imports System.ComponentModel
Imports JK_Bibliotekax_4
Imports JK_Bibliotekax_4.JK_Klasa_Error
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Imports JK_Bibliotekax_4.Module_JK_Tabele
Imports JK_Bibliotekax_4.JK_Baza_Danych
Imports JK_Bibliotekax_4.Module_Komunikat

Public Class Form_Zaplac
    ''' <summary>
    ''' True until Form_Zaplac_Load finishes. The combo handlers return early while it is set, so
    ''' preselecting a payment method during load does not recompute the amounts. The ValueChanged
    ''' handlers do not check it.
    ''' </summary>
    Private _Load As Boolean = True

    ''' <summary>
    ''' NIP passed in by the caller. Form_Zaplac_Load calls Trim on it, so it must not be Nothing.
    ''' It prefills the NIP boxes and drives the first contractor lookup.
    ''' </summary>
    Dim _Knt_NIP As String
    ''' <summary>
    ''' Vehicle number handed to Form_KNT and Form_Nowy_KNT. It is overwritten with whatever
    ''' Form_KNT returns on OK, so later dialogs start from the last choice.
    ''' </summary>
    Dim _NrSamochodu As String
    ''' <summary>
    ''' Amount due. It is only shown through Label_DoZaplaty, and every handler parses that label's
    ''' text rather than reading this field.
    ''' </summary>
    Dim _Kwota As Double
    ''' <summary>
    ''' Chooses the initial split in Form_Zaplac_Load. True makes cash the primary box, prefilled
    ''' only if the registry setting says so, and preselects Karta in the combo. False puts the full
    ''' amount in the cash box and preselects Gotówka.
    ''' </summary>
    Dim _FPL_Gotowka As Boolean
    ''' <summary>
    ''' Receipt mode. It turns off the "value required" flags, disables the contractor panel and
    ''' limits the save check to the two NIP boxes.
    ''' </summary>
    Dim _Czy_Paragon As Boolean

    ''' <summary>
    ''' Only stores the arguments. All controls are filled later in Form_Zaplac_Load.
    ''' </summary>
    Sub New(ByVal Knt_NIP As String, ByVal NrSamochodu As String, ByVal Kwota As Double, ByVal FPL_Gotowka As Boolean, ByVal Czy_Paragon As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Knt_NIP = Knt_NIP
        _NrSamochodu = NrSamochodu
        _Kwota = Kwota
        _FPL_Gotowka = FPL_Gotowka
        _Czy_Paragon = Czy_Paragon
    End Sub


    ''' <summary>
    ''' Keyboard shortcuts act by clicking the matching button, so they follow the same path and
    ''' checks as a mouse click. Keys pressed while a child control has focus reach this handler
    ''' only if the form's KeyPreview is on.
    ''' </summary>
    Private Sub Form_Zaplac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Button_Zamknij.PerformClick()
            Case Keys.F9
                Button_Gotowka_do_Fpl1.PerformClick()
            Case Keys.F5
                ' Ctrl+F5 opens the recipient picker, but only while that button is enabled; plain
                ' F5 always opens the payer picker.
                If e.Control = True Then
                    If Button_KNT_ODB.Enabled = True Then
                        Button_KNT_ODB.PerformClick()
                    End If
                Else
                    Button_KNT.PerformClick()
                End If
            Case Keys.F12
                Button_Zapisz.PerformClick()
            Case Keys.Enter, Keys.Return
                If e.Control = True Then
                Else
                End If

        End Select
    End Sub

    Private Sub Form_Zaplac_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SS_Gorny.Visible = True
        SS_Dolny.Visible = False

        Me.BackgroundImage = My.Resources.Resources.Szary
        ' The validation marker is shown whenever the text is not exactly 10 characters. For
        ' example, "123" gets the marker, and so does an empty NIP at this point.
        JK_TextBox_Pod_NIP.CurrentText = _Knt_NIP.Trim
        JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Pod_NIP.Text.Length = 10)


        ' In receipt mode no contractor is required. The markers are hidden and the required flags
        ' cleared, so the NIP handlers below only mark a NIP that is non-empty and not 10
        ' characters long.
        If _Czy_Paragon Then
            JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = False
            JK_TextBox_Pod_NIP.Czy_Wartosc_Wymagana = False
            Panel_Kontrahenci.Enabled = False
            JK_TextBox_Odb_NIP.Czy_Wartosc_Wymagana = False
            JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = False
            JK_TextBox_KNT.Czy_Wartosc_Wymagana = False
            JK_TextBox_KNT.Validated_PictureBox_Visible = False
            JK_TextBox_KNT_ODB.Czy_Wartosc_Wymagana = False
            JK_TextBox_KNT_ODB.Text = ""
        Else
            ' Outside receipt mode the recipient starts as the same NIP as the payer.
            JK_TextBox_Odb_NIP.CurrentText = _Knt_NIP.Trim
            JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Odb_NIP.Text.Length = 10)
        End If


        ' The lookup builds one-line name and address columns in SQL and doubles single quotes in
        ' the NIP. Only the first matching row is used.
        If Not _Knt_NIP.Trim = "" Then
            Dim Tabela As DataTable = Tabela_Select("rtrim(Knt_Nazwa1 + ' ' + Knt_Nazwa2 + ' ' + Knt_Nazwa3) as Nazwa, rtrim(Knt_KodPocztowy + ' ' + Knt_Miasto + ', '+ Knt_Ulica + ' ' + Knt_NrDomu + case when Knt_NrLokalu<>'' then ' / ' + Knt_NrLokalu else '' end) as Adres",
                                 "cdn.Kontrahenci",
                                 "Knt_Nip = '" & _Knt_NIP.Trim.Replace("'", "''") & "'",
                                 "",
                                 False,
                                 0)

            If Tabela.Rows.Count > 0 Then
                JK_TextBox_KNT.Text = Tabela.Rows(0)("Nazwa") & vbNewLine & Tabela.Rows(0)("Adres")

                ' A found contractor enables the recipient picker and a failed lookup disables it.
                ' With a blank NIP neither branch runs, and the button keeps its designer state.
                If _Knt_NIP.Trim = "" Then
                    Button_KNT_ODB.Enabled = False
                Else
                    Button_KNT_ODB.Enabled = True
                End If
            Else
                Button_KNT_ODB.Enabled = False
            End If
        End If

        ' Save starts disabled. Setting the NumericUpDown values below fires their ValueChanged
        ' handlers, which are not guarded by _Load and can enable it again. For example, with
        ' _FPL_Gotowka False and _Kwota 100, cash is set to 100, the change becomes 0 and Save is
        ' enabled.
        Button_Zapisz.Enabled = False

        ' The literal spaces group the digits, so 1234.5 is shown as "1 234" plus two decimals.
        ' Handlers turn this text back into a number with CDbl after replacing "." with ",".
        Label_DoZaplaty.Text = Format(_Kwota, "# ### ##0.00")

        Dim i As Integer

        If _FPL_Gotowka Then
            ' The registry value is trimmed and upper-cased before it is compared with "TAK". With
            ' any other value the cash box keeps its designer value.
            If JK_Rejestry.Rejestr_Odczytaj("Czy podstawiać kwotę gotówki przy zapłacie", False).ToString.Trim.ToUpper = "TAK" Then
                NumericUpDown_Gotowka.Value = _Kwota
            End If

            Label_FPL1.Text = "Gotówka"

            ' The item is found by its display text. If no item matches, SelectedIndex is left
            ' unchanged, and because _Load is still True the combo handler returns at once.
            For i = 0 To ComboBox_FPL1.Items.Count - 1
                If ComboBox_FPL1.Items(i).ToString = "Karta" Then
                    ComboBox_FPL1.SelectedIndex = i
                    Exit For
                End If
            Next
        Else
            NumericUpDown_Gotowka.Value = _Kwota
            Label_FPL1.Text = "Karta"

            For i = 0 To ComboBox_FPL1.Items.Count - 1
                If ComboBox_FPL1.Items(i).ToString = "Gotówka" Then
                    ComboBox_FPL1.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
        ' Cleared only here, so combo changes made by the user from now on recompute the amounts.
        _Load = False
        ' Selects from the start of the cash box text so that typing replaces the shown value.
        NumericUpDown_Gotowka.Select(0, Len(NumericUpDown_Gotowka.Value.ToString) + 3)
        NumericUpDown_Gotowka.Focus()
    End Sub

    Private Sub Button_Zamknij_Click(sender As Object, e As EventArgs) Handles Button_Zamknij.Click
        DialogResult = DialogResult.Cancel
        Me.Close()


    End Sub

    Private Sub Button_Wybierz_Click(sender As Object, e As EventArgs)
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Button_Wybierz_Zamknij_Click(sender As Object, e As EventArgs)
        DialogResult = DialogResult.Yes
    End Sub

    ''' <summary>
    ''' When the cash does not exceed the amount due, the first extra box takes the rest. For
    ''' example, with 100 due and 30 cash, Fpl1 becomes 70 and the change is 0. With 120 cash, Fpl1
    ''' keeps its old value and the change includes it. Setting Fpl1 also fires its own ValueChanged
    ''' handler.
    ''' </summary>
    Private Sub NumericUpDown_Gotowka_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Gotowka.ValueChanged
        If CDbl(Label_DoZaplaty.Text.Replace(".", ",")) - NumericUpDown_Gotowka.Value >= 0 Then NumericUpDown_Fpl1.Value = CDbl(Label_DoZaplaty.Text.Replace(".", ",")) - NumericUpDown_Gotowka.Value

        ' Change is cash plus both extra boxes minus the amount due. A negative value means the
        ' amount is still not covered.
        Label_Reszta.Text = Format(NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")), "######0.00")

        ' Save is allowed only while the change is zero or positive. Button_Zapisz_Click checks
        ' this again from Label_Reszta.
        Button_Zapisz.Enabled = NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")) >= 0

        ' Focus moves to the first extra box after every cash change, with its text selected.
        NumericUpDown_Fpl1.Select(0, Len(NumericUpDown_Fpl1.Value.ToString) + 3)
        NumericUpDown_Fpl1.Focus()
    End Sub

    Private Sub ComboBox_FPL1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_FPL1.SelectedIndexChanged
        If _Load Then Exit Sub

        ' Index 0 zeroes the first extra amount. Any other index fills in the amount still
        ' uncovered by cash, clamped at 0. For example, with 100 due and 120 cash it gets 0, and
        ' with 40 cash it gets 60.
        If ComboBox_FPL1.SelectedIndex = 0 Then
            NumericUpDown_Fpl1.Value = 0
        Else

            NumericUpDown_Fpl1.Value = IIf(CDbl(Label_DoZaplaty.Text.Replace(".", ",")) - NumericUpDown_Gotowka.Value < 0, 0, CDbl(Label_DoZaplaty.Text.Replace(".", ",")) - NumericUpDown_Gotowka.Value)

        End If

        Label_Reszta.Text = Format(NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")), "######0.00")

        Button_Zapisz.Enabled = NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")) >= 0

    End Sub

    Private Sub ComboBox_FPL2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_FPL2.SelectedIndexChanged
        If _Load Then Exit Sub

        ' The second amount can only be edited while a payment method other than index 0 is
        ' chosen.
        NumericUpDown_Fpl2.Enabled = ComboBox_FPL2.SelectedIndex > 0

        If ComboBox_FPL2.SelectedIndex = 0 Then
            NumericUpDown_Fpl2.Value = 0
        Else
            ' Takes what is left after cash and the first extra box, never less than 0. For
            ' example, with 100 due, 30 cash and 50 in Fpl1 it gets 20.
            NumericUpDown_Fpl2.Value = IIf(CDbl(Label_DoZaplaty.Text.Replace(".", ",")) - NumericUpDown_Gotowka.Value - NumericUpDown_Fpl1.Value < 0, 0, CDbl(Label_DoZaplaty.Text.Replace(".", ",")) - NumericUpDown_Gotowka.Value - NumericUpDown_Fpl1.Value)
        End If

        Label_Reszta.Text = Format(NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")), "######0.00")

        Button_Zapisz.Enabled = NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")) >= 0

    End Sub

    Private Sub NumericUpDown_Fpl1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Fpl1.ValueChanged
        ' If all three boxes are 0, the full amount goes back into the cash box. That in turn
        ' fires the cash handler, which computes a remainder of 0 for Fpl1. This parse removes the
        ' grouping spaces first.
        If NumericUpDown_Fpl1.Value = 0 And NumericUpDown_Gotowka.Value = 0 And NumericUpDown_Fpl2.Value = 0 Then
            NumericUpDown_Gotowka.Value = CDbl(Label_DoZaplaty.Text.Replace(" ", "").Replace(".", ","))
        End If

        Label_Reszta.Text = Format(NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")), "######0.00")

        Button_Zapisz.Enabled = NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")) >= 0

    End Sub

    ''' <summary>
    ''' Only recomputes the change and the Save state. The second box never pushes values into the
    ''' other boxes.
    ''' </summary>
    Private Sub NumericUpDown_Fpl2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Fpl2.ValueChanged
        Label_Reszta.Text = Format(NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")), "######0.00")

        Button_Zapisz.Enabled = NumericUpDown_Gotowka.Value + NumericUpDown_Fpl1.Value + NumericUpDown_Fpl2.Value - CDbl(Label_DoZaplaty.Text.Replace(".", ",")) >= 0

    End Sub

    Private Sub Button_KNT_Click(sender As Object, e As EventArgs) Handles Button_KNT.Click
        Dim F As New Form_KNT()

        ' The current vehicle number is passed in. On OK, both the chosen NIP and the vehicle
        ' number are taken back.
        F._NrSamochodu = _NrSamochodu

        If F.ShowDialog = DialogResult.OK Then
            ' Setting the payer NIP fires its TextChanged handler, which looks up the contractor
            ' name and updates the markers.
            JK_TextBox_Pod_NIP.CurrentText = F._NIP
            _NrSamochodu = F._NrSamochodu
        Else
            JK_Bibliotekax_4.Module_JK_Funkcje.oo()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its values have been read.
        F.Dispose()

    End Sub

    ''' <summary>
    ''' Runs every check and shows a message for each failure, so several messages can appear one
    ''' after another. The form closes with OK only if none of the checks failed.
    ''' </summary>
    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click


        Dim Ok As Boolean = True

        ' Outside receipt mode any of the four markers blocks saving, both NIP boxes and both
        ' contractor boxes. In receipt mode only the two NIP markers count.
        If _Czy_Paragon = False AndAlso (JK_TextBox_Pod_NIP.Validated_PictureBox_Visible Or
                      JK_TextBox_Odb_NIP.Validated_PictureBox_Visible Or
                      JK_TextBox_KNT.Validated_PictureBox_Visible Or
                      JK_TextBox_KNT_ODB.Validated_PictureBox_Visible) Then
            JK_Komunikat(JK_Bibliotekax_4.JK_Funkcje_Graficzne._Tlo.Stop_Czerwone,
                 JK_Bibliotekax_4.JK_Funkcje_Graficzne._Ikona.JK_E_lock,
                 "",
                 "||Uzupełnij dane kontrahenta!||" &
                             "Jeżeli jest wpisany NIP i nie odszukano kontrahenta to należy go założyć!|" &
                             "Kliknij Dodaj kontrahenta.",
                 "",
                 JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.JK_Dziwny_Symbol,
                 "",
                 JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.BRAK,
                 True,
                 -1,
                 System.Windows.Forms.DialogResult.OK,
                 -1,
                 "",
                 JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.BRAK,
                 Nothing)
            Ok = False

        ElseIf _Czy_Paragon AndAlso (JK_TextBox_Pod_NIP.Validated_PictureBox_Visible Or
                      JK_TextBox_Odb_NIP.Validated_PictureBox_Visible) Then
            JK_Komunikat(JK_Bibliotekax_4.JK_Funkcje_Graficzne._Tlo.Stop_Czerwone,
                     JK_Bibliotekax_4.JK_Funkcje_Graficzne._Ikona.JK_E_lock,
                     "",
                     "||Nip powinien zawieraż 10 cyfr!||" &
                                 "Popraw NIP lub go skasuj.",
                     "",
                     JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.JK_Dziwny_Symbol,
                     "",
                     JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.BRAK,
                     True,
                     -1,
                     System.Windows.Forms.DialogResult.OK,
                     -1,
                     "",
                     JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.BRAK,
                     Nothing)
            Ok = False
        End If

        ' The change is parsed from Label_Reszta, not recomputed. This stops a save even when the
        ' button was reached through F12.
        If CDbl(Label_Reszta.Text.Replace(".", ",")) < 0 Then
            JK_Komunikat(JK_Bibliotekax_4.JK_Funkcje_Graficzne._Tlo.Stop_Czerwone,
                 JK_Bibliotekax_4.JK_Funkcje_Graficzne._Ikona.JK_E_lock,
                 "",
                 "||Popraw kwoty zapłaty!||" &
                             "Pole reszta do wydania NIE może być ujemna!",
                 "",
                 JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.JK_Dziwny_Symbol,
                 "",
                 JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.BRAK,
                 True,
                 -1,
                 System.Windows.Forms.DialogResult.OK,
                 -1,
                 "",
                 JK_Bibliotekax_4.JK_Funkcje_Graficzne._Button_Ikona.BRAK,
                 Nothing)
            Ok = False
        End If

        If Ok Then
            DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the payer picker, but the result goes into the recipient NIP box and its
    ''' lookup.
    ''' </summary>
    Private Sub Button_KNT_ODB_Click(sender As Object, e As EventArgs) Handles Button_KNT_ODB.Click

        Dim F As New Form_KNT()
        F._NrSamochodu = _NrSamochodu

        If F.ShowDialog = DialogResult.OK Then
            JK_TextBox_Odb_NIP.CurrentText = F._NIP
            _NrSamochodu = F._NrSamochodu
        Else
            JK_Bibliotekax_4.Module_JK_Funkcje.oo()
        End If
        F.Dispose()

    End Sub

    Private Sub Button_Gotowka_do_Fpl1_Click(sender As Object, e As EventArgs) Handles Button_Gotowka_do_Fpl1.Click
        Dim Gotowka As Double = NumericUpDown_Gotowka.Value
        Dim Karta As Double = NumericUpDown_Fpl1.Value


        If Not Gotowka = 0 Then
            NumericUpDown_Gotowka.Value = 0
            NumericUpDown_Fpl1.Value = Gotowka

            Button_Gotowka_do_Fpl1.Image = My.Resources.Resources.W_GORE
        ElseIf Not Karta = 0 Then
            NumericUpDown_Gotowka.Value = Karta
            NumericUpDown_Fpl1.Value = 0

            Button_Gotowka_do_Fpl1.Image = My.Resources.Resources.W_DOL
        End If
        NumericUpDown_Gotowka.Select(0, Len(NumericUpDown_Gotowka.Value.ToString) + 3)

    End Sub


    Private Sub JK_TextBox_Pod_NIP_TextBox_TextChanged_Event(ByVal e As EventArgs) Handles JK_TextBox_Pod_NIP.Event_TextBox_TextChanged

        ' A lookup runs only for exactly 10 characters after trimming. Any other length clears the
        ' contractor text without querying.
        If JK_TextBox_Pod_NIP.TextBox.Text.Trim.Length = 10 Then
            JK_TextBox_KNT.Text = Odszukaj_Knt(JK_TextBox_Pod_NIP.TextBox.Text.Trim)
        Else
            JK_TextBox_KNT.Text = ""
        End If

        ' A NIP that is not required is marked only when it is non-empty and not 10 characters
        ' long. A required NIP is marked for any other length, including empty.
        If Not JK_TextBox_Pod_NIP.Czy_Wartosc_Wymagana Then
            If JK_TextBox_Pod_NIP.TextBox.Text.Trim = "" Then
                JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = False
            Else
                JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Pod_NIP.TextBox.Text.Length = 10)
            End If
        Else
            JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Pod_NIP.TextBox.Text.Length = 10)
        End If

        ' Adding a contractor is possible only while no name was found for the NIP.
        Button_Pod_Dodaj.Enabled = JK_TextBox_KNT.Text.Trim = ""

    End Sub

    Private Sub JK_TextBox_Odb_NIP_TextBox_TextChanged_Event(ByVal e As EventArgs) Handles JK_TextBox_Odb_NIP.Event_TextBox_TextChanged
        ' Same rules as the payer NIP, applied to the recipient boxes and the recipient add
        ' button.
        If JK_TextBox_Odb_NIP.TextBox.Text.Trim.Length = 10 Then
            JK_TextBox_KNT_ODB.Text = Odszukaj_Knt(JK_TextBox_Odb_NIP.TextBox.Text.Trim)
        Else
            JK_TextBox_KNT_ODB.Text = ""
        End If

        If Not JK_TextBox_Odb_NIP.Czy_Wartosc_Wymagana Then
            If JK_TextBox_Odb_NIP.TextBox.Text.Trim = "" Then
                JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = False
            Else
                JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Odb_NIP.TextBox.Text.Length = 10)
            End If
        Else
            JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Odb_NIP.TextBox.Text.Length = 10)
        End If
        Button_Odb_Dodaj.Enabled = JK_TextBox_KNT_ODB.Text.Trim = ""

    End Sub

    ''' <summary>
    ''' Returns the name and address on two lines from the first matching row, or "" when nothing
    ''' matches. The three name parts and the address parts are joined with spaces, and " / " plus
    ''' the flat number is added only when the flat number is non-empty. For example, flat number 5
    ''' gives "... 12 / 5".
    ''' </summary>
    Private Function Odszukaj_Knt(ByVal NIP As String) As String
        Dim Tabela As DataTable = Tabela_Select("rtrim(Knt_Nazwa1 + ' ' + Knt_Nazwa2 + ' ' + Knt_Nazwa3) as Nazwa, rtrim(Knt_KodPocztowy + ' ' + Knt_Miasto + ', '+ Knt_Ulica + ' ' + Knt_NrDomu + case when Knt_NrLokalu<>'' then ' / ' + Knt_NrLokalu else '' end) as Adres",
                                                "cdn.Kontrahenci",
                                                "Knt_Nip = '" & NIP.Trim.Replace("'", "''") & "'",
                                                "",
                                                False,
                                                0)

        If Tabela.Rows.Count > 0 Then
            Return Tabela.Rows(0)("Nazwa") & vbNewLine & Tabela.Rows(0)("Adres")
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Opens the add-contractor dialog prefilled with the payer NIP and the vehicle number. On OK
    ''' it builds the same two-line layout as Odszukaj_Knt from the dialog fields, without querying
    ''' the database again.
    ''' </summary>
    Private Sub Button_Pod_Dodaj_Click(sender As Object, e As EventArgs) Handles Button_Pod_Dodaj.Click
        Dim Nowy As New Form_Nowy_KNT
        Nowy.JK_TextBox_NIP.Text = JK_TextBox_Pod_NIP.Text.Trim
        Nowy.JK_TextBox_Nr_Samochodu.Text = _NrSamochodu.Trim

        If Nowy.ShowDialog = DialogResult.OK Then
            JK_TextBox_KNT.Text = Nowy.JK_TextBox_Nazwa.Text & vbNewLine &
                    Nowy.JK_TextBox_Kod_P.Text & " " &
                    Nowy.JK_TextBox_Miasto.Text & ", " &
                    Nowy.JK_TextBox_Ulica.Text & " " &
                    Nowy.JK_TextBox_Nr_Domu.Text & _
                    IIf(Not Nowy.JK_TextBox_Nr_Lokalu.Text.Trim = "", " / " & Nowy.JK_TextBox_Nr_Lokalu.Text.Trim, "")
        Else
            Call Module_JK_Funkcje.oo()
        End If
        Nowy.Dispose()

    End Sub

    ''' <summary>
    ''' Same as adding a payer, but the NIP comes from the recipient box and the result goes into
    ''' the recipient contractor text.
    ''' </summary>
    Private Sub Button_Odb_Dodaj_Click(sender As Object, e As EventArgs) Handles Button_Odb_Dodaj.Click
        Dim Nowy As New Form_Nowy_KNT
        Nowy.JK_TextBox_NIP.Text = JK_TextBox_Odb_NIP.Text.Trim
        Nowy.JK_TextBox_Nr_Samochodu.Text = _NrSamochodu.Trim

        If Nowy.ShowDialog = DialogResult.OK Then
            JK_TextBox_KNT_ODB.Text = Nowy.JK_TextBox_Nazwa.Text & vbNewLine &
                    Nowy.JK_TextBox_Kod_P.Text & " " &
                    Nowy.JK_TextBox_Miasto.Text & ", " &
                    Nowy.JK_TextBox_Ulica.Text & " " &
                    Nowy.JK_TextBox_Nr_Domu.Text & _
                    IIf(Not Nowy.JK_TextBox_Nr_Lokalu.Text.Trim = "", " / " & Nowy.JK_TextBox_Nr_Lokalu.Text.Trim, "")
        Else
            Call Module_JK_Funkcje.oo()
        End If
        Nowy.Dispose()

    End Sub

    ''' <summary>
    ''' Repeats the marker rule from the TextChanged handler when the box loses focus or validates.
    ''' It reads the control's Text rather than its inner TextBox.
    ''' </summary>
    Private Sub JK_TextBox_Pod_NIP_Validating(ByVal e As System.ComponentModel.CancelEventArgs) Handles JK_TextBox_Pod_NIP.Event_TextBox_LostFocus, JK_TextBox_Pod_NIP.Event_TextBox_Validating
        If Not JK_TextBox_Pod_NIP.Czy_Wartosc_Wymagana Then
            If JK_TextBox_Pod_NIP.Text.Trim = "" Then
                JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = False
            Else
                JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Pod_NIP.Text.Length = 10)
            End If
        Else
            JK_TextBox_Pod_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Pod_NIP.Text.Length = 10)
        End If
    End Sub

    ''' <summary>
    ''' Recipient version of the same lost-focus and validating rule.
    ''' </summary>
    Private Sub JK_TextBox_Odb_NIP_Event_TextBox_Validating(ByVal e As EventArgs) Handles JK_TextBox_Odb_NIP.Event_TextBox_LostFocus, JK_TextBox_Odb_NIP.Event_TextBox_Validating
        If Not JK_TextBox_Odb_NIP.Czy_Wartosc_Wymagana Then
            If JK_TextBox_Odb_NIP.Text.Trim = "" Then
                JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = False
            Else
                JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Odb_NIP.Text.Length = 10)
            End If
        Else
            JK_TextBox_Odb_NIP.Validated_PictureBox_Visible = Not (JK_TextBox_Odb_NIP.Text.Length = 10)
        End If
    End Sub
End Class
