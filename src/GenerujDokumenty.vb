' Builds one warehouse document through the CDNHlmn COM objects from product codes and feature
' values scanned into Form1, then saves it. Generuj_Dokumenty is the public entry: it logs in,
' calls Generuj_DOK, logs out and decides whether the status window closes. Generuj_DOK branches
' on _TypDokumentu. For -1 and -2 it creates a new document of type 307 or 306 and fills in
' deliveries per scanned row. For 308 and 309 it converts the document selected in
' DataGridView_DOK with AgregujDokumenty2, reopens the result in a fresh session and matches
' scanned values to its elements. _Lokalizacja_ID and _TypDokumentu must be set before the call,
' and GenerujDokumenty_BLAD carries the outcome back to the caller.
Imports JK_Bibliotekax_4
Imports CDNHlmn

Module GenerujDokumenty

    ''' <summary>
    ''' Reset to False at the start of every Generuj_Dokumenty call and set to True by a failed
    ''' login or by any exception caught in either method, so callers can read it after the call
    ''' returns.
    ''' </summary>
    Public GenerujDokumenty_BLAD As Boolean = False
    Public Form_Status As New JK_Form_Status

    ''' <summary>
    ''' Attribute definition ID written into Cecha1_DeAId on newly created deliveries and compared
    ''' against the Cecha*_DeAId slots of existing deliveries; callers set it before generating.
    ''' </summary>
    Public _Lokalizacja_ID As Integer = -1

    ''' <summary>
    ''' The mode of the main window: -1 PZ, -2 WZ, 309 ZD to PZ, 308 RO to WZ.
    ''' </summary>
    Public _TypDokumentu As Integer = 0

    ''' <summary>
    ''' Runs the whole generation inside one Try, so any failure ends in the Catch below and the
    ''' status bar text is still restored afterwards.
    ''' </summary>
    Private Sub Generuj_DOK()

        ' Kept so the status bar can be put back after the Try block, whether generation succeeded
        ' or failed.
        Dim Status_Stare As String = Form1.TSL_Status.Text
        Form1.Refresh()
        Form1.TSL_Status.Text = "Generowanie dokumentów..."
        Form_Status_Dodaj_Opis(Form1.TSL_Status.Text)

        LOG_Zapisz_do_LOGu(Form1.TSL_Status.Text)


        Try

            ' Every run starts its own session; all objects below come from it, and
            ' JK_OPT_Sesja.Save at the end commits what belongs to the session current at that
            ' moment.
            JK_OPT_Sesja = JK_OPT_Login.CreateSession

            Dim Serwis As CDNHlmn.SerwisHaMag = JK_OPT_Sesja.CreateObject("CDN.SerwisHaMag")
            ' Outputs of AgregujDokumenty2; only Wynik_ID_Nowych_Dokumentow2 is read afterwards,
            ' as the ID of the converted document.
            Dim Wynik_Bufor As Integer
            Dim Wynik_ID_Nowych_Dokumentow1 As Integer
            Dim Wynik_ID_Nowych_Dokumentow2 As Integer

            ' Used only in modes 308 and 309, where it carries the source document ID into the
            ' conversion service.
            Dim rs As ADODB.Recordset = JK_OPT_Sesja.CreateObject("ADODB.Recordset")
            Dim Dokument1 As CDNHlmn.DokumentHaMag = Nothing
            Dim Dokumenty As CDNHlmn.DokumentyHaMag = JK_OPT_Sesja.CreateObject("CDN.DokumentyHaMag")

            ' Mode -1 builds a new receipt in which each scanned row becomes its own delivery with
            ' quantity 1 and the scanned value in feature slot 1.
            If _TypDokumentu = -1 Then

                Dokument1 = Dokumenty.AddNew

                '------------------------------------
                'Ustawianie właściwości dokumentu PZ
                Dokument1.Rodzaj = 307000
                Dokument1.TypDokumentu = 307

                'Wypełnianie magazynu na którym tworzony jest produkt
                Dokument1.MagazynZrodlowyID = Form1._ID_Magazynu

                'Numery dokumentów (UWAGA!!!: trzeba najpierw wpisać rodzaj dokumentu bo zmiana rodzaju powoduje przeliczenie nąmerów dokumentów)


                Dokument1.Podmiot = JK_OPT_Sesja.CreateObject("CDN.Kontrahenci").item("Knt_KntID = " & Form1.Label_KNT.Tag)

                For Each wiersz As DataGridViewRow In Form1.DGV_Pozycje.Rows
                    Dim towar As ElementHaMagClass
                    Try
                        ' The product code is embedded in a filter string with apostrophes
                        ' doubled, so a code containing a quote stays inside the literal. When no
                        ' element matches, the lookup throws and the Catch adds a new element.
                        ' Rows with the same code therefore collect deliveries on one element:
                        ' rows A, A, B give element A with two deliveries and element B with one.
                        towar = Dokument1.Elementy("Tre_TwrKod = '" & Replace(wiersz.Cells("DGV_Pozycje_Kod").Value & "", "'", "''") & "'")
                    Catch ex As Exception
                        towar = Dokument1.Elementy.AddNew
                        towar.TowarKod = wiersz.Cells("DGV_Pozycje_Kod").Value
                    End Try

                    Form1.TSL_Status.Text = "      dodaję cechę: " & wiersz.Cells("DGV_Pozycje_Cecha").Value & " do towaru: " & wiersz.Cells("DGV_Pozycje_Kod").Value
                    Form_Status_Dodaj_Opis(Form1.TSL_Status.Text)
                    ' Lets the window repaint and show the new status line while the loop is still
                    ' running.
                    My.Application.DoEvents()
                    Dim Dostawa As DostawaElemClass = towar.Dostawy.AddNew
                    Dostawa.Cecha1_DeAId = _Lokalizacja_ID
                    Dostawa.Cecha1_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value
                    Dostawa.Ilosc = 1

                    ' The check comes after the delivery has been added, so in demo mode exactly
                    ' one delivery is created before the loop stops; the document is still saved
                    ' below.
                    If _Czy_Wersja_Demo Then
                        JK_Komunikat(_Tlo.Niebieskie, _Ikona.Informacja, , PoleTekstowe:="|Wersja DEMO generuje tylko 1 pozycję!||Przerywam generowanie dokumentu!", JedenPrzycisk:=True)
                        Exit For
                    End If
                Next

                ' Quantities are set only after all rows are added: each element gets the sum of
                ' its deliveries, e.g. element A with two deliveries of 1 gets IloscJM 2.
                For Each t As ElementHaMagClass In Dokument1.Elementy
                    Dim suma As Double = 0
                    For Each Dostawa As DostawaElemClass In t.Dostawy
                        suma = suma + Dostawa.Ilosc
                    Next
                    t.IloscJM = suma
                Next

            ElseIf _TypDokumentu = -2 Then

                ' Mode -2 builds an issue document. Instead of creating deliveries, it loads the
                ' element's existing ones and raises by 1 each delivery whose slot 1 holds the
                ' location attribute with the scanned value.
                Dokument1 = Dokumenty.AddNew
                '------------------------------------
                'Ustawianie właściwości dokumentu WZ
                Dokument1.Rodzaj = 306000
                Dokument1.TypDokumentu = 306


                Dokument1.MagazynZrodlowyID = Form1._ID_Magazynu


                Dokument1.Podmiot = JK_OPT_Sesja.CreateObject("CDN.Kontrahenci").item("Knt_KntID = " & Form1.Label_KNT.Tag)

                Dim _Exit As Boolean = False

                For Each wiersz As DataGridViewRow In Form1.DGV_Pozycje.Rows
                    Dim towar As ElementHaMagClass
                    Try
                        towar = Dokument1.Elementy("Tre_TwrKod = '" & Replace(wiersz.Cells("DGV_Pozycje_Kod").Value & "", "'", "''") & "'")
                    Catch ex As Exception
                        towar = Dokument1.Elementy.AddNew
                        towar.TowarKod = wiersz.Cells("DGV_Pozycje_Kod").Value
                    End Try

                    ' Deliveries are loaded from the element itself. A row whose value matches
                    ' none of them changes no quantity, so that scan does not show up in the
                    ' document.
                    towar.UstawDostawy()

                    If towar.Dostawy.Count > 0 Then

                        For Each Dostawa As DostawaElemClass In towar.Dostawy
                            If Dostawa.Cecha1_DeAId = _Lokalizacja_ID Then
                                ' The delivery loop does not stop at the first hit: if two
                                ' deliveries of the same element both carry the scanned value, one
                                ' row raises both.
                                If Dostawa.Cecha1_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                    Form1.TSL_Status.Text = "      dodaję cechę: " & wiersz.Cells("DGV_Pozycje_Cecha").Value & " do towaru: " & wiersz.Cells("DGV_Pozycje_Kod").Value
                                    Form_Status_Dodaj_Opis(Form1.TSL_Status.Text)
                                    My.Application.DoEvents()
                                    Dostawa.Ilosc = Dostawa.Ilosc + 1
                                    If _Czy_Wersja_Demo Then
                                        JK_Komunikat(_Tlo.Niebieskie, _Ikona.Informacja, , PoleTekstowe:="|Wersja DEMO generuje tylko 1 pozycję!||Przerywam generowanie dokumentu!", JedenPrzycisk:=True)
                                        _Exit = True
                                        ' Leaves only the delivery loop; _Exit is checked after it
                                        ' so the row loop ends too.
                                        Exit For
                                    End If
                                End If

                            End If
                        Next
                    End If
                    If _Exit Then Exit For

                Next

                ' Deliveries that no scan touched keep their quantity of 0 and add nothing to the
                ' element total.
                For Each t As ElementHaMagClass In Dokument1.Elementy
                    Dim suma As Double = 0
                    For Each Dostawa As DostawaElemClass In t.Dostawy
                        suma = suma + Dostawa.Ilosc
                    Next
                    t.IloscJM = suma
                Next

            ElseIf _TypDokumentu = 308 Then
                ' Uses the first selected row of DataGridView_DOK; with no row selected,
                ' SelectedRows(0) throws and the error is reported by the Catch below.
                Dim Trn_TrnID As Integer = Form1.DataGridView_DOK.SelectedRows(0).Cells("DataGridView_DOK_ID").Value
                Dokument1 = Dokumenty("Trn_TrnID = " & Trn_TrnID)

                ' A one-row recordset whose single column holds the source document ID serves as
                ' the list of documents handed to AgregujDokumenty2.
                rs.Open("select ID= " & Dokument1.ID, JK_OPT_Sesja.Connection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic, 1)

                ' Converts the source into a new document of type 306; the new document's ID comes
                ' back in Wynik_ID_Nowych_Dokumentow2.
                Serwis.AgregujDokumenty2(Dokument1.TypDokumentu, rs, 0, 306, Wynik_Bufor, Wynik_ID_Nowych_Dokumentow1, Wynik_ID_Nowych_Dokumentow2)

                ' The converted document is opened in a new session and collection; the final Save
                ' commits through this new session, not the one the conversion ran in.
                JK_OPT_Sesja = JK_OPT_Login.CreateSession
                Dokumenty = JK_OPT_Sesja.CreateObject("CDN.DokumentyHaMag")

                Dokument1 = Dokumenty("Trn_TrnID = " & Wynik_ID_Nowych_Dokumentow2)

                Dim _Exit As Boolean = False

                ' Each element of the converted document is compared with every scanned row over
                ' feature slots 1 to 10, and its IloscJM becomes the number of matches rather than
                ' a sum of delivery quantities.
                For Each Element As ElementHaMagClass In Dokument1.Elementy

                    Dim ile As Double = 0

                    Element.UstawDostawy()

                    If Element.Dostawy.Count > 0 Then

                        For Each Dostawa As DostawaElemClass In Element.Dostawy

                            ' Deliveries with no slot bound to the location attribute are skipped
                            ' before the row loop runs.
                            If Dostawa.Cecha1_DeAId = _Lokalizacja_ID Or Dostawa.Cecha2_DeAId = _Lokalizacja_ID Or Dostawa.Cecha3_DeAId = _Lokalizacja_ID Or Dostawa.Cecha4_DeAId = _Lokalizacja_ID Or Dostawa.Cecha5_DeAId = _Lokalizacja_ID Or Dostawa.Cecha6_DeAId = _Lokalizacja_ID Or Dostawa.Cecha7_DeAId = _Lokalizacja_ID Or Dostawa.Cecha8_DeAId = _Lokalizacja_ID Or Dostawa.Cecha9_DeAId = _Lokalizacja_ID Or Dostawa.Cecha10_DeAId = _Lokalizacja_ID Then


                                For Each wiersz As DataGridViewRow In Form1.DGV_Pozycje.Rows

                                    Dim ok As Boolean = False

                                    ' Slots are tried in order 1 to 10, and the first one holding
                                    ' the location attribute with an equal value counts. Rows are
                                    ' compared by feature value only, not by product code.
                                    If Dostawa.Cecha1_DeAId = _Lokalizacja_ID And Dostawa.Cecha1_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha2_DeAId = _Lokalizacja_ID And Dostawa.Cecha2_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha3_DeAId = _Lokalizacja_ID And Dostawa.Cecha3_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha4_DeAId = _Lokalizacja_ID And Dostawa.Cecha4_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha5_DeAId = _Lokalizacja_ID And Dostawa.Cecha5_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha6_DeAId = _Lokalizacja_ID And Dostawa.Cecha6_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha7_DeAId = _Lokalizacja_ID And Dostawa.Cecha7_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha8_DeAId = _Lokalizacja_ID And Dostawa.Cecha8_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha9_DeAId = _Lokalizacja_ID And Dostawa.Cecha9_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    ElseIf Dostawa.Cecha10_DeAId = _Lokalizacja_ID And Dostawa.Cecha10_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value Then
                                        ok = True
                                    End If


                                    If ok Then

                                        Form1.TSL_Status.Text = "      dodaję cechę: " & wiersz.Cells("DGV_Pozycje_Cecha").Value & " do towaru: " & wiersz.Cells("DGV_Pozycje_Kod").Value
                                        Form_Status_Dodaj_Opis(Form1.TSL_Status.Text)
                                        My.Application.DoEvents()
                                        ' Each matching row adds 1 to the delivery and to ile.
                                        ' Three rows matching deliveries of one element give that
                                        ' element IloscJM 3.
                                        Dostawa.Ilosc = Dostawa.Ilosc + 1
                                        ile += 1
                                        If _Czy_Wersja_Demo Then
                                            JK_Komunikat(_Tlo.Niebieskie, _Ikona.Informacja, , PoleTekstowe:="|Wersja DEMO generuje tylko 1 pozycję!||Przerywam generowanie dokumentu!", JedenPrzycisk:=True)
                                            _Exit = True
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If _Exit Then Exit For
                        Next
                    End If

                    ' Overwrites the converted quantity, so an element with no matching scans ends
                    ' with 0.
                    Element.IloscJM = ile
                    If _Exit Then Exit For
                Next


                ' An optional top-up, switched on only when the registry value reads TAK after
                ' trimming and upper-casing. It uses the ordered quantities from
                ' DataGridView_DOK_POZ to fill shortfalls with unscanned deliveries.
                If JK_Rejestry.Rejestr_Odczytaj("Czy dopełniać do pełnego RO w przypadku braku zeskanowanych pozycji <Tak/Nie>", False).ToString.Trim.ToUpper = "TAK" Then

                    Dim Ilosci_DOK_POZ As New ArrayList
                    For Each wiersz As DataGridViewRow In Form1.DataGridView_DOK_POZ.Rows
                        Ilosci_DOK_POZ.Add(wiersz.Cells("DataGridView_DOK_POZ_Ilosc").Value)
                    Next

                    Dim i As Integer = 0
                    Dim dopelnij_ile As Integer = 0
                    For Each Element As ElementHaMagClass In Dokument1.Elementy

                        ' This relies on Dokument1.Elementy coming back in the same order as the
                        ' DataGridView_DOK_POZ rows, because i indexes Ilosci_DOK_POZ by position. For
                        ' example, 5 ordered and 3 scanned gives dopelnij_ile = 2, and the first
                        ' two deliveries with quantity 0 are each set to 1. If more were scanned
                        ' than ordered, the value is negative and the loop below exits at once.
                        If Element.IloscJM <> Ilosci_DOK_POZ(i) Then
                            dopelnij_ile = Ilosci_DOK_POZ(i) - Element.IloscJM

                            For Each Dostawa As DostawaElemClass In Element.Dostawy
                                ' Once the shortfall is used up, the rest of the deliveries are
                                ' left as they are.
                                If dopelnij_ile > 0 Then
                                    If Dostawa.Ilosc = 0 Then
                                        Dostawa.Ilosc = 1
                                        Element.IloscJM = Element.IloscJM + 1
                                        dopelnij_ile = dopelnij_ile - 1

                                        Form1.TSL_Status.Text = "#P      dodaję cechę wg FiFo dla towaru " & Element.TowarKod
                                        Form_Status_Dodaj_Opis(Form1.TSL_Status.Text)
                                        My.Application.DoEvents()
                                    Else
                                        oo()
                                    End If
                                Else
                                    Exit For
                                End If

                            Next
                        End If
                        ' The index advances for every element, matched or not, to keep the
                        ' positional pairing with the ordered quantities.
                        i = i + 1
                    Next

                End If
                oo()
            ElseIf _TypDokumentu = 309 Then

                ' Mode 309 follows the same conversion steps as 308, but with target type 307.
                Dim Trn_TrnID As Integer = Form1.DataGridView_DOK.SelectedRows(0).Cells("DataGridView_DOK_ID").Value
                Dokument1 = Dokumenty("Trn_TrnID = " & Trn_TrnID)

                rs.Open("select ID= " & Dokument1.ID, JK_OPT_Sesja.Connection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic, 1)

                Serwis.AgregujDokumenty2(Dokument1.TypDokumentu, rs, 0, 307, Wynik_Bufor, Wynik_ID_Nowych_Dokumentow1, Wynik_ID_Nowych_Dokumentow2)

                JK_OPT_Sesja = JK_OPT_Login.CreateSession
                Dokumenty = JK_OPT_Sesja.CreateObject("CDN.DokumentyHaMag")

                Dokument1 = Dokumenty("Trn_TrnID = " & Wynik_ID_Nowych_Dokumentow2)

                Dim _Exit As Boolean = False

                ' Unlike 308, new deliveries are created here: one per scanned row whose code
                ' equals the element's product code, each with quantity 1 and the value in slot 1.
                ' Three rows with code A give element A three deliveries and IloscJM 3.
                For Each Element As ElementHaMagClass In Dokument1.Elementy

                    Dim ile As Double = 0

                    For Each wiersz As DataGridViewRow In Form1.DGV_Pozycje.Rows

                        If Element.TowarKod = wiersz.Cells("DGV_Pozycje_Kod").Value Then
                            Dim Dostawa As DostawaElemClass = Element.Dostawy.AddNew
                            Dostawa.Cecha1_DeAId = _Lokalizacja_ID
                            Dostawa.Cecha1_Wartosc = wiersz.Cells("DGV_Pozycje_Cecha").Value
                            Dostawa.Ilosc = 1

                            Form1.TSL_Status.Text = "      dodaję cechę: " & wiersz.Cells("DGV_Pozycje_Cecha").Value & " do towaru: " & wiersz.Cells("DGV_Pozycje_Kod").Value
                            Form_Status_Dodaj_Opis(Form1.TSL_Status.Text)
                            My.Application.DoEvents()
                            ile += 1
                            If _Czy_Wersja_Demo Then
                                JK_Komunikat(_Tlo.Niebieskie, _Ikona.Informacja, , PoleTekstowe:="|Wersja DEMO generuje tylko 1 pozycję!||Przerywam generowanie dokumentu!", JedenPrzycisk:=True)
                                _Exit = True
                                Exit For
                            End If
                        End If
                    Next
                    ' An element with no row of its code gets quantity 0.
                    Element.IloscJM = ile
                    If _Exit Then Exit For
                Next
            Else
                ' On this path Dokument1 is still Nothing when the Bufor line runs, so that line
                ' throws, the Catch reports it and nothing is saved.
                oo()
            End If

            ' The document is kept out of the buffer (0) only when the setting reads exactly NIE
            ' after trimming and upper-casing. Any other text gives 1.
            Dokument1.Bufor = IIf(JK_Rejestry.Rejestr_Odczytaj("Generuj dokumenty do bufora <Tak/Nie>", False).ToString.Trim.ToUpper = "NIE", 0, 1)


            Form1.TSL_Status.Text = "Zapisuję dokumenty do Optimy..."
            Form_Status_Dodaj_Opis(Form1.TSL_Status.Text)
            My.Application.DoEvents()


            ' Commits everything created in the current session; in modes 308 and 309 that is the
            ' session opened after the conversion.
            JK_OPT_Sesja.Save

            Form1.TSL_Status.Text = "#ZZapisano dokumenty do Optimy: " & Dokument1.NumerPelny
            Form_Status_Dodaj_Opis(Form1.TSL_Status.Text)

        Catch ex As Exception
            ' The error goes both to the status window with the #C prefix and to the log, and the
            ' flag keeps Generuj_Dokumenty from closing the status window.
            oo()
            GenerujDokumenty_BLAD = True
            Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message)

            LOG_Zapisz_do_LOGu("Błąd!: " & ex.Message)
        End Try

        ' Runs after both success and failure, since the Catch above does not rethrow.
        Form1.TSL_Status.Text = Status_Stare
        LOG_Zapisz_do_LOGu(Form1.TSL_Status.Text)

    End Sub

    ''' <summary>
    ''' Public entry point: clears the error flag, logs in with the "KB;HA+" argument, generates,
    ''' and then always logs out.
    ''' </summary>
    Public Sub Generuj_Dokumenty()

        GenerujDokumenty_BLAD = False
        Try
            ' Generation runs only when the automatic login succeeds. Otherwise nothing is
            ' created, the run counts as failed, and logout still runs.
            If JK_CDN_LogowanieAutomatyczne("KB;HA+") Then
                Generuj_DOK()
            Else
                GenerujDokumenty_BLAD = True
            End If
        Catch ex As Exception
            ' Errors caught inside Generuj_DOK do not reach this point; they set the flag there.
            GenerujDokumenty_BLAD = True
            ' Appends the inner exception's message when one is present, so the wrapped cause is
            ' shown too.
            If Not IsNothing(ex.InnerException) Then
                Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message & " " & ex.InnerException.Message)
            Else
                Form_Status_Dodaj_Opis("#CBłąd: " & ex.Message)
            End If

        End Try

        ' Runs whether login or generation failed or succeeded.
        Wylogowanie()
        ' The status window closes only when there was no error and the setting reads TAK. Because
        ' And does not short-circuit, the registry value is read even after an error.
        If Not GenerujDokumenty_BLAD And JK_Rejestry.Rejestr_Odczytaj("Zamykaj okno statusu jak nie ma błędów <Tak/Nie>", False).ToString.Trim.ToUpper = "TAK" Then
            Form_Status_Zamknij_Okno()
        End If
    End Sub

End Module
