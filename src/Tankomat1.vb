' Implements a clickable dispenser tile that toggles its own selection and mirrors it in Form1's
' DGV_Pozycje grid. The selection flag lives in PictureBox_Zaznaczony.Tag. Selecting adds a row
' keyed by the tile's control name and filled from the tile's labels and tags. Deselecting removes
' the row with that key. After either branch, the grand total is rebuilt from every grid row and
' written to Form1.Label_Kwota_Razem.
Imports JK_Bibliotekax_4.Module_JK_Funkcje
Public Class Tankomat1

    ''' <summary>
    ''' One handler covers the tile and its child controls, so a click anywhere on the tile toggles
    ''' the same state.
    ''' </summary>
    Private Sub Tankomat1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick, Label1.MouseClick, Label2.MouseClick, Label3.MouseClick, Label_Ilosc.MouseClick, PictureBox_Ikona_Paliwa.MouseClick, PictureBox_Nr_Tankomatu.MouseClick, PictureBox_Zaznaczony.MouseClick, Label_Wartosc.MouseClick, Label_Nazwa_Paliwa.MouseClick, Label_Cena.MouseClick
        ' A Tag still Nothing counts as unselected, so the first click always selects.
        If IsNothing(PictureBox_Zaznaczony.Tag) OrElse PictureBox_Zaznaczony.Tag = False Then
            PictureBox_Zaznaczony.Tag = True
            PictureBox_Zaznaczony.Image = My.Resources.Resources.OK
            Me.BackgroundImage = My.Resources.Resources.Pomaranczowy
            Dim nowyWiersz As Integer = Form1.DGV_Pozycje.Rows.Add(1)
            Dim nazwa_tankomatu As String = ""
            ' Children report their Parent's name, so every click source maps to the same row key
            ' that deselection later searches for.
            If TypeOf sender Is Tankomat1 Then : nazwa_tankomatu = sender.name
            ElseIf TypeOf sender Is Label Then : nazwa_tankomatu = DirectCast(sender, Label).Parent.Name
            ElseIf TypeOf sender Is Button Then : nazwa_tankomatu = DirectCast(sender, Button).Parent.Name
            ElseIf TypeOf sender Is PictureBox Then : nazwa_tankomatu = DirectCast(sender, PictureBox).Parent.Name
            Else : oo()
            End If
            Form1.DGV_Pozycje.Rows(nowyWiersz).Cells("DGV_Pozycje_Guid").Value = nazwa_tankomatu
            Form1.DGV_Pozycje.Rows(nowyWiersz).Cells("DGV_Pozycje_TwrID").Value = Label_Nazwa_Paliwa.Tag
            Form1.DGV_Pozycje.Rows(nowyWiersz).Cells("DGV_Pozycje_Dystrybutor").Value = PictureBox_Nr_Tankomatu.Tag
            Form1.DGV_Pozycje.Rows(nowyWiersz).Cells("DGV_Pozycje_Towar").Value = Label_Nazwa_Paliwa.Text
            ' Spaces are stripped and dots become commas before CDbl, so "1 234.56" becomes
            ' "1234,56". That string is then parsed under the current culture.
            Form1.DGV_Pozycje.Rows(nowyWiersz).Cells("DGV_Pozycje_Ilosc").Value = CDbl(Label_Ilosc.Text.Replace(" ", "").Replace(".", ","))
            Form1.DGV_Pozycje.Rows(nowyWiersz).Cells("DGV_Pozycje_Cena").Value = CDbl(Label_Cena.Text.Replace(" ", "").Replace(".", ","))
            Form1.DGV_Pozycje.Rows(nowyWiersz).Cells("DGV_Pozycje_Wartosc").Value = CDbl(Label_Wartosc.Text.Replace(" ", "").Replace(".", ","))
        Else
            PictureBox_Zaznaczony.Tag = False
            PictureBox_Zaznaczony.Image = My.Resources.Resources.Puste_32x32
            Me.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
            Dim nazwa_tankomatu As String = ""
            If TypeOf sender Is Tankomat1 Then : nazwa_tankomatu = sender.name
            ElseIf TypeOf sender Is Label Then : nazwa_tankomatu = DirectCast(sender, Label).Parent.Name
            ElseIf TypeOf sender Is Button Then : nazwa_tankomatu = DirectCast(sender, Button).Parent.Name
            ElseIf TypeOf sender Is PictureBox Then : nazwa_tankomatu = DirectCast(sender, PictureBox).Parent.Name
            Else : oo()
            End If
            ' Compares each row's key against the tile name and deletes only the first match.
            For i As Integer = 0 To Form1.DGV_Pozycje.Rows.Count - 1 Step 1
                Dim wiersz As DataGridViewRow = Form1.DGV_Pozycje.Rows(i)
                If Not IsNothing(wiersz.Cells("DGV_Pozycje_Guid").Value) Then
                    'OK, teraz możemy sprawdzić czy mamy tu pozycję którą byśmy mieli skasować.
                    If wiersz.Cells("DGV_Pozycje_Guid").Value = nazwa_tankomatu Then
                        Form1.DGV_Pozycje.Rows.RemoveAt(i)
                        ' Leaving right after RemoveAt keeps the loop from indexing past the
                        ' shortened row collection, whose upper bound was fixed when the loop
                        ' began.
                        Exit For
                    End If
                End If
            Next
        End If
        ' The total is recomputed from all rows rather than adjusted incrementally, so it matches
        ' the grid after both adding and removing.
        Dim kwota As Double = 0
        For Each wiersz As DataGridViewRow In Form1.DGV_Pozycje.Rows
            kwota += wiersz.Cells("DGV_Pozycje_Wartosc").Value
        Next
        ' The format always shows two decimal places.
        Form1.Label_Kwota_Razem.Text = Format(kwota, "# ### ##0.00")
    End Sub

End Class
