' Replacement for the maker's library JK_Bibliotekax_4 (not available here): the base form of the
' program's windows, with its top and bottom strips, status label and options window.

Public Class Form_Pusta
    Inherits Form

    Public SS_Gorny As New StatusStrip With {.Dock = DockStyle.Top, .Visible = False}
    Public SS_Dolny As New StatusStrip With {.Dock = DockStyle.Bottom, .Visible = False}
    Public TSL_Status As New ToolStripStatusLabel With {.Spring = True, .TextAlign = ContentAlignment.MiddleLeft}
    Public TSB_Opcje As New ToolStripButton With {.Text = "Opcje"}
    ''' <summary>
    ''' The options window: the parameters registered with MyApp_Par_Dodatkowe, opened by "Opcje".
    ''' </summary>
    Protected Friend _Form_Opcje As New Form With {.Text = "Opcje", .StartPosition = FormStartPosition.CenterParent}

    ''' <summary>
    ''' The form sees the keys first, so its KeyDown handler serves the shortcut keys.
    ''' </summary>
    Public Sub New()
        KeyPreview = True
        SS_Gorny.Items.Add(TSB_Opcje)
        SS_Dolny.Items.Add(TSL_Status)
        Controls.Add(SS_Gorny)
        Controls.Add(SS_Dolny)
        AddHandler TSB_Opcje.Click, AddressOf Pokaz_Opcje
    End Sub

    ''' <summary>
    ''' Lists every registered parameter by group with its value; the given options are a
    ''' drop-down. Zapisz stores the values.
    ''' </summary>
    Public Sub Pokaz_Opcje(sender As Object, e As EventArgs)
        Dim DGV As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                          .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        DGV.Columns.Add("Grupa", "Grupa")
        DGV.Columns.Add("Nazwa", "Parametr")
        DGV.Columns.Add("Wartosc", "Wartość")
        DGV.Columns(0).ReadOnly = True
        DGV.Columns(1).ReadOnly = True
        For Each p In MyApp_Par_Dodatkowe.Lista.OrderBy(Function(x) x.Grupa)
            Dim i As Integer = DGV.Rows.Add(p.Grupa, p.Nazwa, Rejestr_Odczytaj(p.Nazwa, False).ToString)
            If p.Opcje IsNot Nothing Then
                Dim Lista As New DataGridViewComboBoxCell
                Lista.Items.AddRange(p.Opcje)
                Lista.Value = DGV.Rows(i).Cells(2).Value
                DGV.Rows(i).Cells(2) = Lista
            End If
        Next
        With _Form_Opcje
            .Controls.Clear()
            .Controls.Add(DGV)
            .Controls.Add(New Button With {.Text = "Zapisz", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK})
            .WindowState = FormWindowState.Normal
            .ClientSize = New Size(760, 480)
            If .ShowDialog(Me) = DialogResult.OK Then
                DGV.EndEdit()
                For Each r As DataGridViewRow In DGV.Rows
                    Rejestr_Zapisz(r.Cells(1).Value, r.Cells(2).Value & "", False)
                Next
            End If
        End With
    End Sub
End Class
