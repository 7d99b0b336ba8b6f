' Replacement for the maker's library JK_Bibliotekax_4 (not available here): a grid filled from
' SQL, its columns named by their aliases, with a text filter and refresh.
Public Class JKDGV_Class

    Public Class Kolumny_Class
        Inherits List(Of Kolumna_Class)

        Public Class Kolumna_Class
            Public Property DGV_DomyslnieWidoczna As Boolean
            Public Property DGV_WrapMode As Boolean
            Public Property SQL_DataColumn_Select As String
            Public Property SQL_DataColumn_Alias As String
            Public Property DGV_ColumnHeaderText As String
            Public Property DGV_CellAlignment As DataGridViewContentAlignment
            Public Property DGV_Display_Format As String
        End Class

        Public Sub AddNew(Kolumna As Kolumna_Class)
            Add(Kolumna)
        End Sub
    End Class

    Private ReadOnly DGV As DataGridView
    Private ReadOnly Kolumny As Kolumny_Class
    Private ReadOnly TextBox_Filtr As TextBox
    Private ReadOnly Tabela_From As String
    Private ReadOnly Tabela_OrderBy As String
    Private ReadOnly Limit As Integer

    ''' <summary>
    ''' The condition on the aliases that every load applies.
    ''' </summary>
    Public Property DataSource_Where As String

    ''' <summary>
    ''' Builds the grid's columns from Kolumny, each named by its alias, and joins the filter,
    ''' clear-filter and refresh buttons; Czy_Wczytac loads the rows at once. A positive Limit
    ''' caps the rows; the arguments passed only as Nothing are not used.
    ''' </summary>
    Public Sub New(DGV As DataGridView, Kolumny As Kolumny_Class, x1 As Object, Button_Filtruj As Button, Button_Filtruj_Kasuj As Button,
                   TextBox_Filtr As TextBox, x2 As Object, Button_Odswiez As Button, Czy_Wczytac As Boolean,
                   x3 As Object, x4 As Object, x5 As Object, x6 As Object, x7 As Object, x8 As Object, x9 As Object,
                   Tabela_From As String, Tabela_Where As String, Tabela_OrderBy As String, Parametr As Boolean, Limit As Integer, x10 As Object, x11 As Object)
        Me.DGV = DGV
        Me.Kolumny = Kolumny
        Me.TextBox_Filtr = TextBox_Filtr
        Me.Tabela_From = Tabela_From
        Me.Tabela_OrderBy = Tabela_OrderBy
        Me.Limit = Limit
        DataSource_Where = Tabela_Where

        DGV.AutoGenerateColumns = False
        DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGV.MultiSelect = False
        ' Rows at least as tall as the font needs: Mono draws no text in a lower row.
        DGV.RowTemplate.Height = Math.Max(DGV.RowTemplate.Height, DGV.Font.Height + 9)
        DGV.Columns.Clear()
        For Each k In Kolumny
            Dim c As New DataGridViewTextBoxColumn With {.Name = k.SQL_DataColumn_Alias, .DataPropertyName = k.SQL_DataColumn_Alias,
                                                         .HeaderText = k.DGV_ColumnHeaderText, .Visible = k.DGV_DomyslnieWidoczna}
            If k.DGV_WrapMode Then c.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            c.DefaultCellStyle.Alignment = k.DGV_CellAlignment
            c.DefaultCellStyle.Format = k.DGV_Display_Format & ""
            DGV.Columns.Add(c)
        Next
        DGV.ContextMenuStrip = New ContextMenuStrip
        DGV.ContextMenuStrip.Items.Add("Odśwież", Nothing, Sub() Odswiez_DGV(Nothing)).Name = "TSMI_Odswiez"

        If Button_Filtruj IsNot Nothing Then AddHandler Button_Filtruj.Click, Sub() Odswiez_DGV(Nothing)
        If Button_Odswiez IsNot Nothing Then AddHandler Button_Odswiez.Click, Sub() Odswiez_DGV(Nothing)
        If Button_Filtruj_Kasuj IsNot Nothing Then
            AddHandler Button_Filtruj_Kasuj.Click, Sub()
                                                       If TextBox_Filtr IsNot Nothing Then TextBox_Filtr.Text = ""
                                                       Odswiez_DGV(Nothing)
                                                   End Sub
        End If
        If Czy_Wczytac Then Odswiez_DGV(Nothing)
    End Sub

    Public Sub Ukryj_Menu(Nazwa As String)
        For Each Pozycja In DGV.ContextMenuStrip.Items.Find(Nazwa, False)
            Pozycja.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' This grid shows no summing row; both callers hide it.
    ''' </summary>
    Public Sub WierszSumowania_Ukryj()
    End Sub

    ''' <summary>
    ''' Loads the rows: the columns by alias from Tabela_From, filtered by DataSource_Where and by
    ''' the filter text found in any shown column, in Tabela_OrderBy's order.
    ''' </summary>
    Public Sub Odswiez_DGV(x As Object)
        Dim Sql As String = "select * from (select " & String.Join(", ", Kolumny.Select(Function(k) k.SQL_DataColumn_Select & " as " & k.SQL_DataColumn_Alias)) &
                            " from " & Tabela_From & ") as t where (" & If(DataSource_Where & "" = "", "true", DataSource_Where) & ")"
        Dim Filtr As String = If(TextBox_Filtr Is Nothing, "", TextBox_Filtr.Text.Trim)
        If Filtr <> "" Then
            Sql &= " and (" & String.Join(" or ", Kolumny.Where(Function(k) k.DGV_DomyslnieWidoczna).Select(Function(k) "cast(" & k.SQL_DataColumn_Alias & " as text) ilike @p0")) & ")"
        End If
        If Tabela_OrderBy & "" <> "" Then Sql &= " order by " & Tabela_OrderBy
        If Limit > 0 Then Sql &= " limit " & Limit
        Dim Tabela As DataTable = Tabela_Select_Parametry(Sql, "%" & Filtr & "%")
        ' PostgreSQL gives the aliases in lower case: the columns take back the aliases' own.
        For Each k In Kolumny
            Tabela.Columns(k.SQL_DataColumn_Alias).ColumnName = k.SQL_DataColumn_Alias
        Next
        DGV.DataSource = Tabela
    End Sub
End Class
