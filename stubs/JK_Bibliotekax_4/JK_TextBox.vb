' Replacement for the maker's library JK_Bibliotekax_4 (not available here): a text box with a
' marker for an invalid value, typed input and the checks Validated_OK makes.
Imports System.ComponentModel

<DefaultEvent("Event_TextBox_TextChanged")>
Public Class JK_TextBox
    Inherits UserControl

    Public Enum Typ_TextBox_ENUM
        BRAK
        NIP
        Numeric_no_separate
        POLE_TEKSTOWE_NIP
        POLE_TEKSTOWE_WSZYSTKO_DOPUSZCZALNE
    End Enum

    Private WithEvents _TextBox As New TextBox With {.Dock = DockStyle.Fill, .BorderStyle = BorderStyle.FixedSingle}
    Private ReadOnly Znacznik As New PictureBox With {.Dock = DockStyle.Right, .Width = 6, .BackColor = Color.Red, .Visible = False}
    Private ReadOnly Podpowiedz As New ToolTip
    Private _Znacznik_Widoczny As Boolean
    Private _CustomFormat As String = ""

    Public Event Event_TextBox_TextChanged(e As EventArgs)
    Public Event Event_TextBox_Validating(e As CancelEventArgs)
    Public Event Event_TextBox_LostFocus(e As CancelEventArgs)

    Public Sub New()
        Controls.Add(_TextBox)
        Controls.Add(Znacznik)
    End Sub

    <Browsable(False)> Public ReadOnly Property TextBox As TextBox
        Get
            Return _TextBox
        End Get
    End Property

    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return _TextBox.Text
        End Get
        Set(value As String)
            _TextBox.Text = value
        End Set
    End Property

    Public Property CurrentText As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    Public Property Typ_TextBox As Typ_TextBox_ENUM = Typ_TextBox_ENUM.BRAK
    Public Property Czy_Wartosc_Wymagana As Boolean
    Public Property Text_Typ_Email As Boolean
    Public Property ToolTip_Ikona As Image

    ''' <summary>
    ''' An input mask such as "9999999999": its length limits the input.
    ''' </summary>
    Public Property CustomFormat As String
        Get
            Return _CustomFormat
        End Get
        Set(value As String)
            _CustomFormat = value & ""
            _TextBox.MaxLength = If(_CustomFormat = "", 32767, _CustomFormat.Length)
        End Set
    End Property

    Public Property ToolTip_TextBox As String
        Get
            Return Podpowiedz.GetToolTip(_TextBox)
        End Get
        Set(value As String)
            Podpowiedz.SetToolTip(_TextBox, value)
        End Set
    End Property

    Public Property Czy_ReadOnly As Boolean
        Get
            Return _TextBox.ReadOnly
        End Get
        Set(value As Boolean)
            _TextBox.ReadOnly = value
        End Set
    End Property

    Public Property MultiLine As Boolean
        Get
            Return _TextBox.Multiline
        End Get
        Set(value As Boolean)
            _TextBox.Multiline = value
        End Set
    End Property

    Public Property ScrollBars_Horizontal As Boolean
        Get
            Return _TextBox.ScrollBars = ScrollBars.Horizontal
        End Get
        Set(value As Boolean)
            _TextBox.ScrollBars = If(value, ScrollBars.Horizontal, ScrollBars.None)
        End Set
    End Property

    Public Property Text_FontSize As Single
        Get
            Return _TextBox.Font.Size
        End Get
        Set(value As Single)
            _TextBox.Font = New Font(_TextBox.Font.FontFamily, value)
        End Set
    End Property

    Public Property Text_ForeColor As Color
        Get
            Return _TextBox.ForeColor
        End Get
        Set(value As Color)
            If Not value.IsEmpty Then _TextBox.ForeColor = value
        End Set
    End Property

    Public Property TextBox_TextAlign As HorizontalAlignment
        Get
            Return _TextBox.TextAlign
        End Get
        Set(value As HorizontalAlignment)
            _TextBox.TextAlign = value
        End Set
    End Property

    ''' <summary>
    ''' The marker that tells the value is invalid.
    ''' </summary>
    Public Property Validated_PictureBox_Visible As Boolean
        Get
            Return _Znacznik_Widoczny
        End Get
        Set(value As Boolean)
            _Znacznik_Widoczny = value
            Znacznik.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' True when the value may be kept: present when required, 10 digits (after an optional
    ''' country prefix and dashes) in a NIP field, an address in an e-mail field.
    ''' </summary>
    <Browsable(False)> Public ReadOnly Property Validated_OK As Boolean
        Get
            Dim t As String = _TextBox.Text.Trim
            If t = "" Then Return Not Czy_Wartosc_Wymagana
            If Typ_TextBox = Typ_TextBox_ENUM.NIP OrElse Typ_TextBox = Typ_TextBox_ENUM.POLE_TEKSTOWE_NIP Then
                Dim Nip As New JK_Struktury.Podmiot(True)
                Nip.NIP_rozbij_na_NIP_i_kraj(t)
                Return Nip.NIP.Length = 10 AndAlso Nip.NIP.All(Function(c) Char.IsDigit(c))
            End If
            Return Not Text_Typ_Email OrElse t Like "?*@?*.?*"
        End Get
    End Property

    Private Sub _TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _TextBox.KeyPress
        If Char.IsControl(e.KeyChar) Then Exit Sub
        Select Case Typ_TextBox
            Case Typ_TextBox_ENUM.Numeric_no_separate
                e.Handled = Not Char.IsDigit(e.KeyChar)
            Case Typ_TextBox_ENUM.NIP, Typ_TextBox_ENUM.POLE_TEKSTOWE_NIP
                e.Handled = Not (Char.IsLetterOrDigit(e.KeyChar) OrElse e.KeyChar = "-"c)
        End Select
    End Sub

    ''' <summary>
    ''' The marker follows the value as it changes and when the box is left; the handlers of the
    ''' events that follow may set it otherwise.
    ''' </summary>
    Private Sub _TextBox_TextChanged(sender As Object, e As EventArgs) Handles _TextBox.TextChanged
        Validated_PictureBox_Visible = Not Validated_OK
        OnTextChanged(e)
        RaiseEvent Event_TextBox_TextChanged(e)
    End Sub

    Private Sub _TextBox_Validating(sender As Object, e As CancelEventArgs) Handles _TextBox.Validating
        Validated_PictureBox_Visible = Not Validated_OK
        RaiseEvent Event_TextBox_Validating(e)
    End Sub

    Private Sub _TextBox_LostFocus(sender As Object, e As EventArgs) Handles _TextBox.LostFocus
        OnLostFocus(e)
        RaiseEvent Event_TextBox_LostFocus(New CancelEventArgs)
    End Sub
End Class
