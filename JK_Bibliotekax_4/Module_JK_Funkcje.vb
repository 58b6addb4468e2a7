Public Module Module_JK_Funkcje

    ''' <summary>
    ''' The empty marker that the code calls where nothing is to be done.
    ''' </summary>
    Public Sub oo()
    End Sub

    ''' <summary>
    ''' The text followed by the separator, or "" where the text is blank.
    ''' </summary>
    Public Function JK_Czy_Puste(Tekst As String, Separator As String, Optional Przytnij As Boolean = True) As String
        If Tekst Is Nothing OrElse Tekst.Trim = "" Then Return ""
        Return If(Przytnij, Tekst.Trim, Tekst) & Separator
    End Function

    ''' <summary>
    ''' Encodes the text: each character is shifted by the matching character of the key (by 7 where
    ''' the key is empty) and the result is given as Base64.
    ''' </summary>
    Public Function JK_Kr(Tekst As String, Koduj As Boolean, Klucz As String) As String
        If Klucz = "" Then Klucz = ChrW(7)
        Dim znaki As Char() = Tekst.ToCharArray
        For i As Integer = 0 To znaki.Length - 1
            znaki(i) = ChrW((AscW(znaki(i)) + AscW(Klucz(i Mod Klucz.Length))) And &HFFFF)
        Next
        Return Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(znaki))
    End Function

End Module
