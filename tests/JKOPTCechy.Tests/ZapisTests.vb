Imports JK_Bibliotekax_4
Imports JK_OPT_Cechy

''' <summary>
''' Tests in the same xUnit collection never run in parallel with one another, which these tests
''' need because they all write the same registry settings and use one status window and one
''' database.
''' </summary>
<Collection("UI")>
Public Class ZapisTests

    ''' <summary>
    ''' Saves the positions as the user does, answering the demo's message, and gives the number of
    ''' the saved document from the status window.
    ''' </summary>
    Private Function Zapisz(f As Form1, Bufor As String) As String
        ' The caller's "Tak" or "Nie" decides whether the document goes to the buffer; the tests
        ' expect trn_bufor 1 after "Tak" and 0 after "Nie".
        JK_Rejestry.Rejestr_Zapisz("Generuj dokumenty do bufora <Tak/Nie>", Bufor, False)
        ' "Nie" keeps the status window open after a clean save, so its last line can still be
        ' read below.
        JK_Rejestry.Rejestr_Zapisz("Zamykaj okno statusu jak nie ma błędów <Tak/Nie>", "Nie", False)
        ' Closes any status window left open by an earlier save before this one starts.
        Form_Status_Zamknij_Okno()
        ' The answer has to be set before the click, because the demo's message appears while the
        ' click is being handled.
        Odpowiedz(1)
        f.Button_Zapisz.PerformClick()
        Assert.Contains("Wersja DEMO generuje tylko 1 pozycję!", Komunikaty.Last)
        ' A successful save empties the positions grid.
        Assert.Equal(0, f.DGV_Pozycje.Rows.Count)
        Assert.Equal(0, Form_Status_Bledow)
        Assert.StartsWith("Zapisano dokumenty do Optimy: ", Linie_Statusu.Last)
        ' The prefix "Zapisano dokumenty do Optimy: " is 30 characters long, so what remains is
        ' the document number, for example one starting with "PZ/".
        Return Linie_Statusu.Last.Substring(30)
    End Function

    ''' <summary>
    ''' Gives one row per document line, in line-id order, so tests can compare lines positionally;
    ''' columns 0 to 2 are the header's type, buffer flag and contractor id.
    ''' </summary>
    Private Function Dokument(Numer As String) As DataTable
        Return Baza("SELECT trn_typdokumentu, trn_bufor, trn_podid, tre_twrkod, tre_iloscjm FROM CDN.TraNag INNER JOIN CDN.TraElem ON TrE_TrNId = TrN_TrNID " &
                    "WHERE TrN_NumerPelny = '" & Numer & "' ORDER BY TrE_TrEID")
    End Function

    ''' <summary>
    ''' Sums availability where either attribute holds the lot; when no row matches, SQL SUM gives
    ''' NULL, which arrives as DBNull.
    ''' </summary>
    Private Function Dostepne(Lokalizacja As String) As Object
        Return Baza("SELECT SUM(TsD_IloscDostepna) FROM CDN.TraSElemDost WHERE TsD_Cecha1_Wartosc = '" & Lokalizacja & "' OR TsD_Cecha2_Wartosc = '" & Lokalizacja & "'").Rows(0)(0)
    End Function

    <Fact>
    Public Sub A_PZ_of_two_scans_saves_one_position_in_the_demo_with_a_new_lot_out_of_the_buffer()
        UI(Sub()
               Dim f As Form1 = Okno("RB_PZ")
               Wybierz(f.DGV_Towary, "DGV_Towary_Kod", "KABEL-03")
               ' Two lots are scanned, but the demo saves only the first, so P-01 ends with 1
               ' available and P-02 has no rows at all.
               Skanuj(f, "P-01 P-02")
               Dim numer As String = Zapisz(f, "Nie")
               Assert.StartsWith("PZ/", numer)
               Dim d As DataTable = Dokument(numer)
               Assert.Equal({307, 0, 1}, {d.Rows(0)(0), d.Rows(0)(1), d.Rows(0)(2)})
               Assert.Equal(1D, CDec(d.Rows(0)("tre_iloscjm")))
               Assert.Equal(1D, CDec(Dostepne("P-01")))
               Assert.True(IsDBNull(Dostepne("P-02")))
               ' With Optima checking switched on, rescanning the saved lot is marked as already
               ' present instead of being accepted.
               f._Czy_Sprawdzac_Cechy_W_Optimie = True
               Skanuj(f, "P-01")
               Assert.Equal("Już w Optimie", f.DGV_Pozycje.Rows(0).Cells("DGV_Pozycje_STATUS").Value)
           End Sub)
    End Sub

    <Fact>
    Public Sub A_WZ_takes_the_scanned_lot_off_for_the_chosen_contractor_into_the_buffer()
        UI(Sub()
               Dim f As Form1 = Okno("RB_WZ")
               f._Czy_Sprawdzac_Cechy_W_Optimie = True
               ' The handler is registered before the click because the contractor window opens
               ' while the click is handled.
               Gdy_Otwarte("Form_KNT", Sub(k As Form_KNT)
                                           Wybierz(k.DGV_KNT, "DGV_KNT_KOD", "BETA")
                                           k.Button_OK.PerformClick()
                                       End Sub)
               f.Button_KNT.PerformClick()
               Wybierz(f.DGV_Towary, "DGV_Towary_Kod", "WKRETAK-02")
               Skanuj(f, "B-02-01")
               Dim numer As String = Zapisz(f, "Tak")
               Dim d As DataTable = Dokument(numer)
               Assert.Equal({306, 1, 3}, {d.Rows(0)(0), d.Rows(0)(1), d.Rows(0)(2)})
               Assert.Equal(1D, CDec(d.Rows(0)("tre_iloscjm")))
               Assert.Equal(1D, CDec(Dostepne("B-02-01")))
           End Sub)
    End Sub

    <Fact>
    Public Sub A_ZD_becomes_a_PZ_of_its_lines_with_the_scanned_lot()
        UI(Sub()
               Dim f As Form1 = Okno("RB_ZDPZ")
               Wybierz(f.DataGridView_DOK_POZ, "DataGridView_DOK_POZ_KOD", "KABEL-03")
               Skanuj(f, "ZD-01")
               Dim numer As String = Zapisz(f, "Nie")
               Dim d As DataTable = Dokument(numer)
               ' Both lines of the ZD are copied; MLOTEK-01 keeps quantity 0 because only KABEL-03
               ' was scanned, and CInt turns the decimal quantity into "0" or "1".
               Assert.Equal({"307 0 2 MLOTEK-01 0", "307 0 2 KABEL-03 1"},
                            From r As DataRow In d.Rows Select String.Join(" ", r(0), r(1), r(2), r(3), CInt(r(4))))
               Assert.Equal(1D, CDec(Dostepne("ZD-01")))
           End Sub)
    End Sub

    <Fact>
    Public Sub An_RO_becomes_a_WZ_taking_the_scanned_lot_off_and_the_status_window_closes_without_errors()
        UI(Sub()
               Dim f As Form1 = Okno("RB_ROWZ")
               f._Czy_Sprawdzac_Cechy_W_Optimie = True
               Wybierz(f.DataGridView_DOK_POZ, "DataGridView_DOK_POZ_KOD", "KABEL-03")
               Skanuj(f, "C-03-01")
               ' "Tak" closes the status window after an error-free save, so Zapisz cannot be used
               ' and the number cannot be read.
               JK_Rejestry.Rejestr_Zapisz("Zamykaj okno statusu jak nie ma błędów <Tak/Nie>", "Tak", False)
               Odpowiedz(1)
               f.Button_Zapisz.PerformClick()
               Assert.False(Form_Status_Okno.Visible)
               Assert.Equal(0, Form_Status_Okno.DGV_Status.Rows.Count)
               ' Without a number, the document is found by type, contractor id and item.
               Dim d As DataTable = Baza("SELECT tre_twrkod, tre_iloscjm FROM CDN.TraNag INNER JOIN CDN.TraElem ON TrE_TrNId = TrN_TrNID " &
                                         "WHERE TrN_TypDokumentu = 306 AND TrN_PodID = 3 AND TrE_TwrKod = 'KABEL-03'")
               Assert.Equal(1D, CDec(d.Rows(0)(1)))
               Assert.Equal(1D, CDec(Dostepne("C-03-01")))
               ' Joins every .log file in the startup folder so the message is found whichever
               ' file holds it.
               Dim logi As String = String.Join("", From p In IO.Directory.GetFiles(Application.StartupPath, "*.log") Select IO.File.ReadAllText(p))
               Assert.Contains(" Generowanie dokumentów...", logi)
           End Sub)
    End Sub

    <Fact>
    Public Sub A_save_is_refused_for_a_position_not_OK_or_more_scanned_than_remains()
        UI(Sub()
               ' Documents are counted first so the final assertion shows that neither refused
               ' save wrote anything.
               Dim dokumentow As Object = Baza("SELECT COUNT(*) FROM CDN.TraNag").Rows(0)(0)
               Dim f As Form1 = Okno("RB_PZ")
               f._Czy_Sprawdzac_Cechy_W_Optimie = True
               Wybierz(f.DGV_Towary, "DGV_Towary_Kod", "MLOTEK-01")
               Skanuj(f, "A-01-01")
               Odpowiedz(1)
               f.Button_Zapisz.PerformClick()
               Assert.Contains("NIE można zapisać", Komunikaty.Last)
               f = Okno("RB_ROWZ")
               f._Czy_Sprawdzac_Cechy_W_Optimie = True
               Wybierz(f.DataGridView_DOK_POZ, "DataGridView_DOK_POZ_KOD", "MLOTEK-01")
               ' Three lots are more than the document line has left, so the save is refused and
               ' all three positions stay.
               Skanuj(f, "A-01-01,A-01-02,A-09-09")
               Odpowiedz(1)
               f.Button_Zapisz.PerformClick()
               Assert.Contains("więcej niż jest na dokumencie", Komunikaty.Last)
               Assert.Equal(3, f.DGV_Pozycje.Rows.Count)
               Assert.Equal(dokumentow, Baza("SELECT COUNT(*) FROM CDN.TraNag").Rows(0)(0))
           End Sub)
    End Sub

    <Fact>
    Public Sub A_failed_save_keeps_the_positions_and_the_status_window_and_the_next_save_clears_them()
        UI(Sub()
               Dim f As Form1 = Okno("RB_PZ")
               Wybierz(f.DGV_Towary, "DGV_Towary_Kod", "KABEL-03")
               ' Longer than the database keeps for an attribute's value, so writing the PZ fails.
               Skanuj(f, New String("D"c, 101))
               JK_Rejestry.Rejestr_Zapisz("Zamykaj okno statusu jak nie ma błędów <Tak/Nie>", "Tak", False)
               Odpowiedz(1)
               f.Button_Zapisz.PerformClick()
               ' Although closing on no errors is set, the failure keeps the window visible.
               Assert.True(Form_Status_Okno.Visible)
               Assert.Equal(1, f.DGV_Pozycje.Rows.Count)
               ' The failed position stays in the grid, so it is cleared by hand before the good
               ' scan.
               f.DGV_Pozycje.Rows.Clear()
               Skanuj(f, "D-01")
               Odpowiedz(1)
               f.Button_Zapisz.PerformClick()
               ' A clean save after the failure closes the window and clears the positions.
               Assert.False(Form_Status_Okno.Visible)
               Assert.Equal(0, f.DGV_Pozycje.Rows.Count)
           End Sub)
    End Sub

End Class
