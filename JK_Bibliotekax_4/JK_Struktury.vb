Public Module JK_Struktury

    ''' <summary>
    ''' The program's own parameters: each one is registered once with AddNew and then kept in the
    ''' registry, where the options window shows and changes it.
    ''' </summary>
    Public Class MyApp_Par_Dodatkowe_Class

        Public Class Par_Dodatkowy
            Public Enum MyApp_Par_Dodatkowe_Enum_Typ_Elementow
                TextBox
                ComboBox
            End Enum

            Public Nazwa As String
            Public Domyslna As String
            Public Opis As String
            Public Typ As MyApp_Par_Dodatkowe_Enum_Typ_Elementow
            Public Wartosci As String()
        End Class

        Public ReadOnly Parametry As New List(Of Par_Dodatkowy)

        ''' <summary>
        ''' Registers the parameter and stores its default where the registry holds no value yet.
        ''' </summary>
        Public Sub AddNew(Nazwa As String, Domyslna As String, Optional Opis As String = "",
                          Optional Typ As Par_Dodatkowy.MyApp_Par_Dodatkowe_Enum_Typ_Elementow = Par_Dodatkowy.MyApp_Par_Dodatkowe_Enum_Typ_Elementow.TextBox,
                          Optional Wartosci As String() = Nothing)
            Parametry.RemoveAll(Function(p) p.Nazwa = Nazwa)
            Parametry.Add(New Par_Dodatkowy With {.Nazwa = Nazwa, .Domyslna = Domyslna, .Opis = Opis, .Typ = Typ, .Wartosci = If(Wartosci, New String() {})})
            JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa(Nazwa, Domyslna)
        End Sub

    End Class

End Module
