Imports JK_Bibliotekax_4.Module_JK_Tabele

Module Module_Funkcja_SQL

    ''' <summary>
    ''' Creates the program's own functions in the ERP's database, which its queries call:
    ''' JK_Dostepne_Dostawy(product, warehouse, mode) gives the product's deliveries still available in
    ''' the warehouse (mode 0: all of them); JK_Dostepne_Dostawy_Lokalizacja(..., attribute) the same
    ''' with the value of the attribute as Lokalizacja and each slot's attribute code as TsD_CechaN_Kod
    ''' ('' for an empty slot); JK_Oddaj_TwrID_dla_Cechy('id,id', text) the products whose listed attributes hold the text.
    ''' </summary>
    Public Sub Funkcja_SQL()
        Dim _Lokalizacja As String = ""
        Dim _Kody As String = ""
        Dim _Atrybuty As String = ""
        For _i As Integer = 1 To 10
            _Lokalizacja &= " WHEN TsD_Cecha" & _i & "_DeAId = @DeAID THEN TsD_Cecha" & _i & "_Wartosc"
            _Kody &= ", ISNULL(A" & _i & ".DeA_Kod, '') AS TsD_Cecha" & _i & "_Kod"
            _Atrybuty &= " LEFT JOIN CDN.DefAtrybuty A" & _i & " ON A" & _i & ".DeA_DeAId = D.TsD_Cecha" & _i & "_DeAId"
        Next

        Tabela_WykonajPolecenie_ExecuteReader("CREATE OR ALTER FUNCTION dbo.JK_Dostepne_Dostawy (@TwrID INT, @MagID INT, @Tryb INT) RETURNS TABLE AS RETURN (" &
                                              "SELECT * FROM CDN.TraSElemDost WHERE TsD_TwrId = @TwrID AND TsD_MagId = @MagID AND TsD_IloscDostepna > 0)", False, 0)

        Tabela_WykonajPolecenie_ExecuteReader("CREATE OR ALTER FUNCTION dbo.JK_Dostepne_Dostawy_Lokalizacja (@TwrID INT, @MagID INT, @Tryb INT, @DeAID INT) RETURNS TABLE AS RETURN (" &
                                              "SELECT CASE" & _Lokalizacja & " END AS Lokalizacja, D.*" & _Kody &
                                              " FROM dbo.JK_Dostepne_Dostawy(@TwrID, @MagID, @Tryb) D" & _Atrybuty & ")", False, 0)

        Tabela_WykonajPolecenie_ExecuteReader("CREATE OR ALTER FUNCTION dbo.JK_Oddaj_TwrID_dla_Cechy (@Atrybuty VARCHAR(1000), @Tekst VARCHAR(1000)) RETURNS TABLE AS RETURN (" &
                                              "SELECT DISTINCT TwA_TwrId AS TwrID FROM CDN.TwrAtrybuty WHERE ',' + REPLACE(@Atrybuty, ' ', '') + ',' LIKE '%,' + CAST(TwA_DeAId AS VARCHAR(12)) + ',%' " &
                                              "AND TwA_WartoscTxt LIKE '%' + @Tekst + '%')", False, 0)
    End Sub

End Module
