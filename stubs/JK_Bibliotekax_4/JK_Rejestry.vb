' Replacement for the maker's library JK_Bibliotekax_4 (not available here): settings in the
' registry (HKEY_CURRENT_USER\Software\JK\<program>; Mono keeps it under ~/.mono/registry).
Imports Microsoft.Win32

Public Module JK_Rejestry
    Public ReadOnly Rejestr_Klucz As String = "Software\JK\" & If(Reflection.Assembly.GetEntryAssembly()?.GetName().Name, "JK")

    ''' <summary>
    ''' The program's parameters, each with its default and group; the base form's options window
    ''' lists them.
    ''' </summary>
    Public MyApp_Par_Dodatkowe As New Parametry_Dodatkowe

    Private Function Klucz(Sciezka As String) As RegistryKey
        Return Registry.CurrentUser.CreateSubKey(Rejestr_Klucz & If(Sciezka = "", "", "\" & Sciezka))
    End Function

    ''' <summary>
    ''' The value of a parameter, or "" when it has none. The Boolean is False in every call.
    ''' </summary>
    Public Function Rejestr_Odczytaj(Nazwa As String, Globalnie As Boolean) As Object
        Using k = Klucz("")
            Return k.GetValue(Nazwa, "")
        End Using
    End Function

    Public Sub Rejestr_Zapisz(Nazwa As String, Wartosc As Object, Globalnie As Boolean)
        Rejestr_ZapiszPath("", Nazwa, Wartosc, Globalnie)
    End Sub

    Public Sub Rejestr_ZapiszPath(Sciezka As String, Nazwa As String, Wartosc As Object, Globalnie As Boolean)
        Using k = Klucz(Sciezka)
            k.SetValue(Nazwa, Wartosc)
        End Using
    End Sub

    ''' <summary>
    ''' The value under the sub-key; a missing one is written with the default first.
    ''' </summary>
    Public Function Rejestr_OdczytajPath_DopiszJakNieMa(Sciezka As String, Nazwa As String, Domyslna As Object) As Object
        Using k = Klucz(Sciezka)
            If k.GetValue(Nazwa) Is Nothing Then k.SetValue(Nazwa, Domyslna)
            Return k.GetValue(Nazwa)
        End Using
    End Function
End Module

Public Class Parametry_Dodatkowe
    Public Class Parametr
        Public Nazwa As String
        Public Grupa As String
        Public Opcje() As String
    End Class

    Public ReadOnly Lista As New List(Of Parametr)

    ''' <summary>
    ''' Registers a parameter and stores its default when it has no value yet; Opcje, when given,
    ''' are the values the options window offers.
    ''' </summary>
    Public Sub AddNew(Nazwa As String, Domyslna As String, Grupa As String, Opcje() As String, Opis As Object)
        Lista.RemoveAll(Function(p) p.Nazwa = Nazwa)
        Lista.Add(New Parametr With {.Nazwa = Nazwa, .Grupa = Grupa, .Opcje = Opcje})
        Rejestr_OdczytajPath_DopiszJakNieMa("", Nazwa, Domyslna)
    End Sub
End Class
