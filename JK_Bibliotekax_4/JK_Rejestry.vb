Imports Microsoft.Win32

''' <summary>
''' The program's values, kept in the current user's registry under Software\JK\ and the program's
''' name (Mono keeps the registry in files).
''' </summary>
Public Module JK_Rejestry

    Private Function Klucz() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey("Software\JK\" & Application.ProductName)
    End Function

    Public Sub Rejestr_Zapisz(Nazwa As String, Wartosc As Object, Optional Czy_Komunikat As Boolean = False)
        Using k As RegistryKey = Klucz()
            k.SetValue(Nazwa, Wartosc.ToString)
        End Using
    End Sub

    ''' <summary>
    ''' The stored value, or the default that it was given where none is stored.
    ''' </summary>
    Public Function Rejestr_Odczytaj(Nazwa As String, Domyslna As Object) As Object
        Using k As RegistryKey = Klucz()
            Return k.GetValue(Nazwa, Domyslna)
        End Using
    End Function

    Public Function Rejestr_Odczytaj_DopiszJakNieMa(Nazwa As String, Domyslna As Object) As Object
        Using k As RegistryKey = Klucz()
            If k.GetValue(Nazwa) Is Nothing Then k.SetValue(Nazwa, Domyslna.ToString)
            Return k.GetValue(Nazwa)
        End Using
    End Function

End Module
