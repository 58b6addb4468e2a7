' Stand-in for the ERP's COM warehouse documents (CDNHlmn), which are not to be had here: documents,
' their elements and deliveries, the contractors and the conversion of documents, read from and
' written to the stand-in database of the session (CDN.TraNag, CDN.TraElem, CDN.TraSElemDost).
Imports System.Reflection
Imports System.Text.RegularExpressions

Namespace CDNHlmn

    Public Class Kontrahent
        Public ID As Integer
        Public Kod As String
    End Class

    Public Class Kontrahenci

        Private ReadOnly Sesja As CDNBase.Sesja

        Friend Sub New(Sesja As CDNBase.Sesja)
            Me.Sesja = Sesja
        End Sub

        ''' <summary>
        ''' The contractor that the filter (an SQL condition such as "Knt_KntID = 1") finds.
        ''' </summary>
        Default Public ReadOnly Property Item(Filtr As String) As Kontrahent
            Get
                Dim t As DataTable = Sesja.Connection.Wykonaj("SELECT Knt_KntId, Knt_Kod FROM CDN.Kontrahenci WHERE " & Filtr)
                If t.Rows.Count = 0 Then Throw New Exception("Nie ma kontrahenta: " & Filtr)
                Return New Kontrahent With {.ID = t.Rows(0)("Knt_KntId"), .Kod = t.Rows(0)("Knt_Kod")}
            End Get
        End Property

    End Class

    Public Class DokumentyHaMag

        Private ReadOnly Sesja As CDNBase.Sesja

        Friend Sub New(Sesja As CDNBase.Sesja)
            Me.Sesja = Sesja
        End Sub

        Public Function AddNew() As DokumentHaMag
            Dim d As New DokumentHaMag(Sesja)
            Sesja.Dokumenty.Add(d)
            Return d
        End Function

        ''' <summary>
        ''' The document that the filter (an SQL condition such as "Trn_TrnID = 17") finds, with its
        ''' elements.
        ''' </summary>
        Default Public ReadOnly Property Item(Filtr As String) As DokumentHaMag
            Get
                Dim d As DokumentHaMag = Wczytaj(Filtr)
                Sesja.Dokumenty.Add(d)
                Return d
            End Get
        End Property

        ''' <summary>
        ''' Reads the document without making it part of the session's save.
        ''' </summary>
        Friend Function Wczytaj(Filtr As String) As DokumentHaMag
            Dim n As DataTable = Sesja.Connection.Wykonaj("SELECT * FROM CDN.TraNag WHERE " & Filtr)
            If n.Rows.Count = 0 Then Throw New Exception("Nie ma dokumentu: " & Filtr)
            Dim w As DataRow = n.Rows(0)
            Dim d As New DokumentHaMag(Sesja) With {.ID = w("TrN_TrNID"), .Rodzaj = w("TrN_Rodzaj"), .TypDokumentu = w("TrN_TypDokumentu"),
                .NumerPelny = w("TrN_NumerPelny"), .MagazynZrodlowyID = w("TrN_MagZrdId"), .Bufor = w("TrN_Bufor"),
                .Podmiot = New Kontrahent With {.ID = w("TrN_PodID")}}
            For Each e As DataRow In Sesja.Connection.Wykonaj("SELECT * FROM CDN.TraElem WHERE TrE_TrNId = @p0 ORDER BY TrE_TrEID", d.ID).Rows
                d.Elementy.Lista.Add(New ElementHaMagClass(d) With {.ID = e("TrE_TrEID"), .TowarKod = e("TrE_TwrKod"), .IloscJM = e("TrE_IloscJM")})
            Next
            Return d
        End Function

    End Class

    Public Class DokumentHaMag

        Friend ReadOnly Sesja As CDNBase.Sesja
        Public Rodzaj As Integer
        Public TypDokumentu As Integer
        Public MagazynZrodlowyID As Integer
        Public Podmiot As Object
        Public ID As Integer
        Public Bufor As Integer
        Public NumerPelny As String = ""
        Public ReadOnly Elementy As ElementyHaMag

        Friend Sub New(Sesja As CDNBase.Sesja)
            Me.Sesja = Sesja
            Elementy = New ElementyHaMag(Me)
        End Sub

        ''' <summary>
        ''' A new document gets its number (PZ/1/2026 and so on) and its header; then its elements.
        ''' </summary>
        Friend Sub Zapisz()
            Dim c As ADODB.Connection = Sesja.Connection
            If ID = 0 Then
                Dim symbol As String = Choose(TypDokumentu - 305, "WZ", "PZ", "RO", "ZD")
                NumerPelny = symbol & "/" & c.Wykonaj("SELECT COUNT(*) + 1 FROM CDN.TraNag WHERE TrN_TypDokumentu = @p0", TypDokumentu).Rows(0)(0) & "/" & Date.Today.Year
                ID = c.Wykonaj("INSERT INTO CDN.TraNag (TrN_Rodzaj, TrN_TypDokumentu, TrN_NumerPelny, TrN_DataDok, TrN_PodID, TrN_MagZrdId, TrN_Bufor) " &
                               "VALUES (@p0, @p1, @p2, CURRENT_DATE, @p3, @p4, @p5) RETURNING TrN_TrNID",
                               Rodzaj, TypDokumentu, NumerPelny, CType(Podmiot, Kontrahent).ID, MagazynZrodlowyID, Bufor).Rows(0)(0)
            Else
                c.Wykonaj("UPDATE CDN.TraNag SET TrN_Bufor = @p0 WHERE TrN_TrNID = @p1", Bufor, ID)
            End If
            For Each e As ElementHaMagClass In Elementy.Lista
                e.Zapisz(c)
            Next
        End Sub

    End Class

    Public Class ElementyHaMag
        Implements IEnumerable

        Private ReadOnly Dokument As DokumentHaMag
        Friend ReadOnly Lista As New List(Of ElementHaMagClass)

        Friend Sub New(Dokument As DokumentHaMag)
            Me.Dokument = Dokument
        End Sub

        ''' <summary>
        ''' The element of the product that the filter "Tre_TwrKod = 'code'" names; throws where the
        ''' document holds no such product.
        ''' </summary>
        Default Public ReadOnly Property Item(Filtr As String) As ElementHaMagClass
            Get
                Dim kod As String = Regex.Match(Filtr, "'(.*)'").Groups(1).Value.Replace("''", "'")
                Dim e As ElementHaMagClass = Lista.Find(Function(x) x.TowarKod = kod)
                If e Is Nothing Then Throw New Exception("Nie ma elementu: " & Filtr)
                Return e
            End Get
        End Property

        Public Function AddNew() As ElementHaMagClass
            Dim e As New ElementHaMagClass(Dokument)
            Lista.Add(e)
            Return e
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista.GetEnumerator
        End Function

    End Class

    Public Class ElementHaMagClass

        Private ReadOnly Dokument As DokumentHaMag
        Friend ID As Integer
        Public TowarKod As String
        Public IloscJM As Double
        Public ReadOnly Dostawy As New Dostawy

        Friend Sub New(Dokument As DokumentHaMag)
            Me.Dokument = Dokument
        End Sub

        ''' <summary>
        ''' Loads the product's deliveries still available in the document's warehouse, with their
        ''' attributes and quantity 0; those loaded before keep their quantity.
        ''' </summary>
        Public Sub UstawDostawy()
            For Each w As DataRow In Dokument.Sesja.Connection.Wykonaj("SELECT d.* FROM CDN.TraSElemDost d INNER JOIN CDN.Towary t ON t.Twr_TwrId = d.TsD_TwrId " &
                                                                       "WHERE t.Twr_Kod = @p0 AND d.TsD_MagId = @p1 AND d.TsD_IloscDostepna > 0 ORDER BY d.TsD_TsDId",
                                                                       TowarKod, Dokument.MagazynZrodlowyID).Rows
                If Dostawy.Lista.Exists(Function(x) x.Partia = w("TsD_TsDId")) Then Continue For
                Dim d As New DostawaElemClass With {.Partia = w("TsD_TsDId")}
                For i As Integer = 1 To 10
                    d.Cecha(i, "DeAId") = w("TsD_Cecha" & i & "_DeAId")
                    d.Cecha(i, "Wartosc") = w("TsD_Cecha" & i & "_Wartosc")
                Next
                Dostawy.Lista.Add(d)
            Next
        End Sub

        ''' <summary>
        ''' The element's line, then its deliveries: a receipt (307) makes a new lot of each, an issue
        ''' (306) takes each one's quantity off the lot that it came from.
        ''' </summary>
        Friend Sub Zapisz(c As ADODB.Connection)
            If ID = 0 Then
                Dim t As DataTable = c.Wykonaj("SELECT Twr_TwrId, Twr_Nazwa FROM CDN.Towary WHERE Twr_Kod = @p0", TowarKod)
                If t.Rows.Count = 0 Then Throw New Exception("Nie ma towaru " & TowarKod)
                ID = c.Wykonaj("INSERT INTO CDN.TraElem (TrE_TrNId, TrE_TwrId, TrE_TwrKod, TrE_TwrNazwa, TrE_IloscJM) VALUES (@p0, @p1, @p2, @p3, @p4) RETURNING TrE_TrEID",
                               Dokument.ID, t.Rows(0)(0), TowarKod, t.Rows(0)(1), IloscJM).Rows(0)(0)
            Else
                c.Wykonaj("UPDATE CDN.TraElem SET TrE_IloscJM = @p0 WHERE TrE_TrEID = @p1", IloscJM, ID)
            End If
            For Each d As DostawaElemClass In Dostawy.Lista.FindAll(Function(x) x.Ilosc > 0)
                If Dokument.TypDokumentu = 307 Then
                    Dim kolumny As String = "TsD_TrEId, TsD_TwrId, TsD_MagId, TsD_NumerPelny, TsD_DataOpe, TsD_Ilosc, TsD_IloscDostepna"
                    Dim wartosci As New List(Of Object) From {ID, Dokument.MagazynZrodlowyID, Dokument.NumerPelny, d.Ilosc, d.Ilosc}
                    Dim parametry As String = "@p0, (SELECT TrE_TwrId FROM CDN.TraElem WHERE TrE_TrEID = @p0), @p1, @p2, CURRENT_DATE, @p3, @p4"
                    For i As Integer = 1 To 10
                        kolumny &= ", TsD_Cecha" & i & "_DeAId, TsD_Cecha" & i & "_Wartosc"
                        parametry &= ", @p" & wartosci.Count & ", @p" & (wartosci.Count + 1)
                        wartosci.Add(d.Cecha(i, "DeAId"))
                        wartosci.Add(d.Cecha(i, "Wartosc"))
                    Next
                    c.Wykonaj("INSERT INTO CDN.TraSElemDost (" & kolumny & ") VALUES (" & parametry & ")", wartosci.ToArray)
                ElseIf Dokument.TypDokumentu = 306 Then
                    c.Wykonaj("UPDATE CDN.TraSElemDost SET TsD_IloscDostepna = TsD_IloscDostepna - @p0 WHERE TsD_TsDId = @p1", d.Ilosc, d.Partia)
                End If
            Next
        End Sub

    End Class

    Public Class Dostawy
        Implements IEnumerable

        Friend ReadOnly Lista As New List(Of DostawaElemClass)

        Public ReadOnly Property Count As Integer
            Get
                Return Lista.Count
            End Get
        End Property

        Public Function AddNew() As DostawaElemClass
            Dim d As New DostawaElemClass
            Lista.Add(d)
            Return d
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista.GetEnumerator
        End Function

    End Class

    Public Class DostawaElemClass

        Friend Partia As Integer
        Public Ilosc As Double
        Public Cecha1_DeAId, Cecha2_DeAId, Cecha3_DeAId, Cecha4_DeAId, Cecha5_DeAId, Cecha6_DeAId, Cecha7_DeAId, Cecha8_DeAId, Cecha9_DeAId, Cecha10_DeAId As Integer
        Public Cecha1_Wartosc, Cecha2_Wartosc, Cecha3_Wartosc, Cecha4_Wartosc, Cecha5_Wartosc, Cecha6_Wartosc, Cecha7_Wartosc, Cecha8_Wartosc, Cecha9_Wartosc, Cecha10_Wartosc As String

        ''' <summary>
        ''' Slot i's attribute id ("DeAId") or value ("Wartosc").
        ''' </summary>
        Friend Property Cecha(i As Integer, Pole As String) As Object
            Get
                Dim v As Object = GetType(DostawaElemClass).GetField("Cecha" & i & "_" & Pole).GetValue(Me)
                Return If(v, "")
            End Get
            Set(value As Object)
                Dim f As FieldInfo = GetType(DostawaElemClass).GetField("Cecha" & i & "_" & Pole)
                f.SetValue(Me, Convert.ChangeType(value, f.FieldType))
            End Set
        End Property

    End Class

    Public Class SerwisHaMag

        Private ReadOnly Sesja As CDNBase.Sesja

        Friend Sub New(Sesja As CDNBase.Sesja)
            Me.Sesja = Sesja
        End Sub

        ''' <summary>
        ''' Makes and writes one new document of the target type, in the buffer, from the documents
        ''' that the recordset lists (their products and quantities, their warehouse and contractor),
        ''' and gives its id in ID2.
        ''' </summary>
        Public Sub AgregujDokumenty2(Typ As Integer, Lista As ADODB.Recordset, Opcje As Integer, TypDocelowy As Integer,
                                     ByRef Bufor As Integer, ByRef ID1 As Integer, ByRef ID2 As Integer)
            Dim nowy As New DokumentHaMag(Sesja) With {.Rodzaj = TypDocelowy * 1000, .TypDokumentu = TypDocelowy, .Bufor = 1}
            For Each w As DataRow In Lista.Wiersze.Rows
                Dim zrodlo As DokumentHaMag = New DokumentyHaMag(Sesja).Wczytaj("TrN_TrNID = " & CInt(w(0)))
                nowy.MagazynZrodlowyID = zrodlo.MagazynZrodlowyID
                nowy.Podmiot = zrodlo.Podmiot
                For Each e As ElementHaMagClass In zrodlo.Elementy
                    Dim el As ElementHaMagClass = nowy.Elementy.AddNew
                    el.TowarKod = e.TowarKod
                    el.IloscJM = e.IloscJM
                Next
            Next
            nowy.Zapisz()
            Bufor = nowy.Bufor
            ID2 = nowy.ID
        End Sub

    End Class

End Namespace
