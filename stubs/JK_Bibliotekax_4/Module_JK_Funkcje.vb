' Replacement for the maker's library JK_Bibliotekax_4 (not available here): small functions,
' messages, the status window, the table-update window and the licence flags.
Imports System.Reflection

Public Module Module_JK_Funkcje
    ''' <summary>
    ''' Does nothing: the code's "nothing to do here".
    ''' </summary>
    Public Sub oo()
    End Sub

    Public Sub _Bledy_Obsluga_Komunikatow_Catch(Tytul As String, ex As Exception, Optional Tlo As JK_Funkcje_Graficzne._Tlo = JK_Funkcje_Graficzne._Tlo.Czerwone, Optional Ikona As JK_Funkcje_Graficzne._Ikona = JK_Funkcje_Graficzne._Ikona.Blad)
        JK_Komunikat(Tlo, Ikona, Tytul, "||" & ex.Message)
    End Sub

    ''' <summary>
    ''' The text ending with Znak, e.g. a folder with its separator.
    ''' </summary>
    Public Function JK_LastChar(Tekst As String, Znak As String) As String
        Return If(Tekst.EndsWith(Znak), Tekst, Tekst & Znak)
    End Function

    ''' <summary>
    ''' Hides a value one way (SHA-256 of key and text); nothing turns it back.
    ''' </summary>
    Public Function JK_Kr(Tekst As String, Ukryj As Boolean, Klucz As String) As String
        If Not Ukryj Then Throw New NotSupportedException("JK_Kr ukrywa wartość tylko w jedną stronę.")
        Using Skrot = Security.Cryptography.SHA256.Create()
            Return BitConverter.ToString(Skrot.ComputeHash(Text.Encoding.UTF8.GetBytes(Klucz & Tekst))).Replace("-", "")
        End Using
    End Function

    Public Sub JK_DoubleBuffered(Kontrolka As Control)
        GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Kontrolka, True, Nothing)
    End Sub

    ''' <summary>
    ''' Every button under the control shows the hand cursor while the mouse is over it.
    ''' </summary>
    Public Sub JK_Dodaj_Handler_MouseEnter_Leave(Kontrolka As Control)
        For Each c As Control In Kontrolka.Controls
            If TypeOf c Is Button Then
                AddHandler c.MouseEnter, Sub(s, e) CType(s, Control).Cursor = Cursors.Hand
                AddHandler c.MouseLeave, Sub(s, e) CType(s, Control).Cursor = Cursors.Default
            End If
            JK_Dodaj_Handler_MouseEnter_Leave(c)
        Next
    End Sub

    Private Form_Aktualizacja As Form
    Private Lista_Aktualizacja As ListBox

    ''' <summary>
    ''' Shows a line in the table-update window, which opens on its first line.
    ''' </summary>
    Public Sub JK_Form_Aktualizacja_Tabel_AddInfo(Tekst As String, Czy_Blad As Boolean)
        If Form_Aktualizacja Is Nothing OrElse Form_Aktualizacja.IsDisposed Then
            Lista_Aktualizacja = New ListBox With {.Dock = DockStyle.Fill}
            Form_Aktualizacja = New Form With {.Text = "Aktualizacja tabel", .Size = New Size(480, 240), .StartPosition = FormStartPosition.CenterScreen}
            Form_Aktualizacja.Controls.Add(Lista_Aktualizacja)
            Form_Aktualizacja.Show()
        End If
        Lista_Aktualizacja.Items.Add(Tekst)
        Application.DoEvents()
    End Sub

    Public Sub JK_Form_Aktualizacja_Tabel_Zamknij_Okno()
        If Form_Aktualizacja IsNot Nothing Then Form_Aktualizacja.Dispose()
        Form_Aktualizacja = Nothing
    End Sub
End Module

Public Module JK_Funkcje_Graficzne
    Public Enum _Tlo
        Czerwone
        Czerwony
        Stop_Czerwone
    End Enum

    Public Enum _Ikona
        Blad
        Ostrzezenie
        JK_E_lock
    End Enum

    Public Enum _Button_Ikona
        JK_Dziwny_Symbol
        BRAK
    End Enum

    ''' <summary>
    ''' A message window; "|" in the text breaks the line. The arguments after the text only
    ''' name the buttons' looks; the window has an OK button.
    ''' </summary>
    Public Function JK_Komunikat(Tlo As _Tlo, Ikona As _Ikona, Tytul As String, Tekst As String,
                                 Optional p1 As String = "", Optional p2 As _Button_Ikona = _Button_Ikona.BRAK, Optional p3 As String = "",
                                 Optional p4 As _Button_Ikona = _Button_Ikona.BRAK, Optional p5 As Boolean = False, Optional p6 As Integer = -1,
                                 Optional p7 As DialogResult = DialogResult.OK, Optional p8 As Integer = -1, Optional p9 As String = "",
                                 Optional p10 As _Button_Ikona = _Button_Ikona.BRAK, Optional p11 As Object = Nothing) As DialogResult
        Using Okno As New Form With {.Text = If(Tytul = "", "Komunikat", Tytul), .Name = "Form_Komunikat", .Size = New Size(460, 260),
                                     .StartPosition = FormStartPosition.CenterScreen, .BackColor = Color.MistyRose, .KeyPreview = True}
            Dim OK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .Height = 36, .DialogResult = DialogResult.OK}
            Okno.Controls.Add(New Label With {.Name = "Label_Tekst", .Text = Tekst.Replace("|", vbNewLine).Trim, .Dock = DockStyle.Fill,
                                              .Font = New Font(SystemFonts.DefaultFont.FontFamily, 11), .TextAlign = ContentAlignment.MiddleCenter})
            Okno.Controls.Add(OK)
            Okno.AcceptButton = OK
            Return Okno.ShowDialog()
        End Using
    End Function
End Module

Public Module Module_Form_Status
    Private Form_Status As Form
    Private Opisy As RichTextBox

    ''' <summary>
    ''' Adds a line to the status window, which opens on its first line. A leading "#C", "#S",
    ''' "#Z", "#P", "#N" or "#R" colours the line.
    ''' </summary>
    Public Sub Form_Status_Dodaj_Opis(Tekst As String, Optional p1 As Boolean = False, Optional p2 As String = "", Optional p3 As Boolean = False, Optional p4 As Boolean = False)
        If Form_Status Is Nothing OrElse Form_Status.IsDisposed Then
            Opisy = New RichTextBox With {.Dock = DockStyle.Fill, .ReadOnly = True, .Name = "Opisy"}
            Form_Status = New Form With {.Text = "Status", .Name = "Form_Status", .Size = New Size(640, 360)}
            Form_Status.Controls.Add(Opisy)
            Form_Status.Show()
        End If
        Dim Kolor As Color = Color.Black
        Dim Kolory As New Dictionary(Of String, Color) From {{"#C", Color.Red}, {"#S", Color.Gray}, {"#Z", Color.Green},
                                                            {"#P", Color.DarkOrange}, {"#N", Color.Navy}, {"#R", Color.Purple}}
        If Tekst.Length >= 2 AndAlso Kolory.ContainsKey(Tekst.Substring(0, 2)) Then
            Kolor = Kolory(Tekst.Substring(0, 2))
            Tekst = Tekst.Substring(2)
        End If
        Opisy.SelectionStart = Opisy.TextLength
        Opisy.SelectionColor = Kolor
        Opisy.AppendText(Tekst & vbNewLine)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A line for the developer: written to the debug output only.
    ''' </summary>
    Public Sub Form_Status_Dodaj_Opis_Debug(Tekst As String)
        Debug.WriteLine(Tekst)
    End Sub
End Module

Public Module JK_Reduktor_Pamieci
    Public Sub JK_Redukuj_Pamiec()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Module

''' <summary>
''' No licence can be had here: the program always runs as the demo version, and no assignment
''' changes that.
''' </summary>
Public Module Module_JK_Licencja
    Public Property _Czy_Wersja_Demo As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Property _Licencja_WersjaNr As String = ""
End Module

''' <summary>
''' A progress indicator; the program only creates it.
''' </summary>
Public Class JK_Progress
End Class
