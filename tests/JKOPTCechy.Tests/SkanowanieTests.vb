Imports JK_Bibliotekax_4
Imports JK_OPT_Cechy

''' <summary>
''' Drives Form1's scanning in each document mode Okno can set. Each test picks a product or
''' document line with Wybierz, feeds text through Skanuj and reads grids back with Kolumna. The
''' status window is shared across tests, so warning counts are compared with a value taken before
''' the step. Okno resets _Czy_Sprawdzac_Cechy_W_Optimie to False, so the database check applies
''' only where a test turns it on.
''' </summary>
<Collection("UI")>
Public Class SkanowanieTests

    <Fact>
    Public Sub PZ_scans_become_positions_and_a_repeat_is_refused_with_a_warning()
        UI(Sub()
               Dim f As Form1 = Okno("RB_PZ")
               ' With the check on in PZ mode, a value the database already holds is still added,
               ' marked "Już w Optimie", and the new one is marked "OK".
               f._Czy_Sprawdzac_Cechy_W_Optimie = True
               Wybierz(f.DGV_Towary, "DGV_Towary_Kod", "MLOTEK-01")
               Skanuj(f, "N-01" & vbCrLf & "A-01-01")
               Assert.Equal({"OK", "Już w Optimie"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_STATUS"))
               Assert.Equal({"MLOTEK-01", "MLOTEK-01"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Kod"))
               ' The counter is shared with every earlier test, so only the increase is asserted.
               Dim ostrzezenia As Integer = Form_Status_Ostrzezen
               ' "n-01" matches the earlier "N-01" regardless of case. Only N-02 is added, with
               ' one warning quoting the text as scanned.
               Skanuj(f, "N-02,n-01")
               Assert.Equal({"N-01", "A-01-01", "N-02"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Cecha"))
               Assert.Equal(ostrzezenia + 1, Form_Status_Ostrzezen)
               Assert.Contains("MLOTEK-01 <=> n-01 Już skanowano!", Linie_Statusu.Last)
               Assert.Equal("", f.TextBox_SKANUJ.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub The_scanned_text_is_split_at_the_first_kind_of_separator_found()
        UI(Sub()
               Dim f As Form1 = Okno("RB_PZ")
               Wybierz(f.DGV_Towary, "DGV_Towary_Kod", "MLOTEK-01")
               ' Each pair is input and expected positions joined by "|". "S5 S6,S7" splits only
               ' at the space, leaving "S6,S7" whole. " S8 " gives an empty first position and
               ' "S8", with nothing after the trailing space.
               For Each proba In {({"S1" & vbLf & "S2", "S1|S2"}), ({"S3;S4", "S3|S4"}), ({"S5 S6,S7", "S5|S6,S7"}), ({" S8 ", "|S8"})}
                   ' Clearing between tries keeps each comparison to the positions of its own
                   ' input.
                   f.DGV_Pozycje.Rows.Clear()
                   Skanuj(f, proba(0))
                   Assert.Equal(proba(1), String.Join("|", Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Cecha")))
               Next
           End Sub)
    End Sub

    <Fact>
    Public Sub ZD_to_PZ_lists_open_orders_and_scans_raise_the_count_of_the_picked_line()
        UI(Sub()
               Dim f As Form1 = Okno("RB_ZDPZ")
               Assert.Equal({"ZD/1/2026"}, Kolumna(f.DataGridView_DOK, "DataGridView_DOK_Numer"))
               Wybierz(f.DataGridView_DOK_POZ, "DataGridView_DOK_POZ_KOD", "MLOTEK-01")
               Dim linia As DataGridViewRow = f.DataGridView_DOK_POZ.SelectedRows(0)
               ' The picked line starts at 1 of 4 already realised, which the scan count below is
               ' kept apart from.
               Assert.Equal(1D, CDec(linia.Cells("DataGridView_DOK_POZ_Ilosc_Zrealizowano").Value))
               Assert.Equal(4D, CDec(linia.Cells("DataGridView_DOK_POZ_Ilosc").Value))
               ' The repeated Z-01 in the same scan is dropped. The SKAN cell reaches 2 and both
               ' kept positions are "OK", since the database check is off.
               Skanuj(f, "Z-01 Z-02 Z-01")
               Assert.Equal(2, CInt(linia.Cells("DataGridView_DOK_POZ_SKAN").Value))
               Assert.Equal({"OK", "OK"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_STATUS"))
           End Sub)
    End Sub

    <Fact>
    Public Sub RO_to_WZ_lists_open_reservations_and_checks_the_scans_in_the_database()
        UI(Sub()
               Dim f As Form1 = Okno("RB_ROWZ")
               f._Czy_Sprawdzac_Cechy_W_Optimie = True
               Assert.Equal({"RO/1/2026"}, Kolumna(f.DataGridView_DOK, "DataGridView_DOK_Numer"))
               Wybierz(f.DataGridView_DOK_POZ, "DataGridView_DOK_POZ_KOD", "KABEL-03")
               ' C-99 is not in the database yet is still added as "Brak in Optimie"-style status
               ' "Brak w Optimie" and counted, so SKAN becomes 2.
               Skanuj(f, "C-03-01 C-99")
               Assert.Equal({"OK", "Brak w Optimie"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_STATUS"))
               Assert.Equal(2, CInt(f.DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_SKAN").Value))
           End Sub)
    End Sub

    <Fact>
    Public Sub The_document_and_line_lists_are_filtered_by_typed_text_and_cleared()
        UI(Sub()
               Dim f As Form1 = Okno("RB_ROWZ")
               ' A filter that leaves no document also leaves nothing to scan into and no lots to
               ' list, as the following checks show.
               f.TextBox_Filtr_DOK.Text = "ALFA"
               f.Button_Filtruj_DOK.PerformClick()
               Assert.Equal(0, f.DataGridView_DOK.Rows.Count)
               Skanuj(f, "X-01")
               Assert.Equal(0, f.DGV_Pozycje.Rows.Count)
               f.RB_LISTA_CECH.Checked = True
               Assert.Equal(0, f.DGV_Cechy.Rows.Count)
               ' Lower-case "beta" still finds a document, so the filter ignores case.
               f.TextBox_Filtr_DOK.Text = "beta"
               f.Button_Filtruj_DOK.PerformClick()
               Assert.Equal(1, f.DataGridView_DOK.Rows.Count)
               f.TextBox_Filtr_DOK_POZ.Text = "kabel 3x"
               f.Button_Filtruj_DOK_POZ.PerformClick()
               Assert.Equal({"KABEL-03"}, Kolumna(f.DataGridView_DOK_POZ, "DataGridView_DOK_POZ_KOD"))
               f.Button_Filtruj_DOK_POZ_Kasuj.PerformClick()
               Assert.Equal(2, f.DataGridView_DOK_POZ.Rows.Count)
               f.TextBox_Filtr_DOK.Text = "RO/9"
               f.TextBox_Filtr_DOK_POZ.Text = "x"
               ' The document clear button empties both filter boxes, not just its own, and lists
               ' the one document again.
               f.Button_Filtruj_DOK_Kasuj.PerformClick()
               Assert.Equal("", f.TextBox_Filtr_DOK.Text & f.TextBox_Filtr_DOK_POZ.Text)
               Assert.Equal(1, f.DataGridView_DOK.Rows.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub Picking_from_the_delivery_list_takes_the_ticked_rows_or_else_the_selected_one()
        UI(Sub()
               Dim f As Form1 = Okno("RB_WZ")
               Wybierz(f.DGV_Towary, "DGV_Towary_Kod", "MLOTEK-01")
               f.RB_LISTA_CECH.Checked = True
               ' Lets queued messages run so the lots grid is filled after the mode switch before
               ' it is read.
               Application.DoEvents()
               ' The first lot leaves slot 2 empty, the second holds KOLOR there (stubs/cdn.sql).
               Assert.Equal({"A-01-02", "A-01-01"}, Kolumna(f.DGV_Cechy, "LOKALIZACJA"))
               For Each r As DataGridViewRow In f.DGV_Cechy.Rows
                   r.Cells("DGV_Cechy_check").Value = True
               Next
               ' All rows are ticked and only the second selected. Both being added shows that
               ' ticked rows take precedence over the selection.
               f.DGV_Cechy.Rows(1).Selected = True
               f.Button_DoDokumentu.PerformClick()
               Assert.Equal({"A-01-02", "A-01-01"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Cecha"))
               f.DGV_Pozycje.Rows.Clear()
               f.TextBox_Filtr_Cechy.Text = "A-01-02"
               f.Button_Filtruj_Cechy.PerformClick()
               Assert.Equal(1, f.DGV_Cechy.Rows.Count)
               ' With the filter leaving one row and no ticks set on it here, the selected row is
               ' the one added.
               f.DGV_Cechy.Rows(0).Selected = True
               f.Button_DoDokumentu.PerformClick()
               Assert.Equal({"A-01-02"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Cecha"))
               f.Button_Filtruj_Cechy_Kasuj.PerformClick()
               Assert.Equal(2, f.DGV_Cechy.Rows.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub Positions_are_removed_selected_ticked_or_all_and_the_scan_counts_follow()
        UI(Sub()
               Dim f As Form1 = Okno("RB_ZDPZ")
               Wybierz(f.DataGridView_DOK_POZ, "DataGridView_DOK_POZ_KOD", "MLOTEK-01")
               Dim linia As DataGridViewRow = f.DataGridView_DOK_POZ.SelectedRows(0)
               ' Four distinct scans raise the picked line's SKAN to 4. Each removal below lowers
               ' it by the rows removed.
               Skanuj(f, "U-01 U-02 U-03 U-04")
               f.DGV_Pozycje.Rows(1).Selected = True
               f.Button_Kasuj_Pozycje.PerformClick()
               Assert.Equal({"U-01", "U-03", "U-04"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Cecha"))
               Assert.Equal(3, CInt(linia.Cells("DataGridView_DOK_POZ_SKAN").Value))
               f.DGV_Pozycje.Rows(0).Cells("DGV_Pozycje_Check").Value = True
               f.DGV_Pozycje.Rows(0).Selected = True
               ' Odpowiedz is armed before the click because the confirmation message blocks it.
               ' Button 1 confirms, and button 2 below declines and leaves the rows.
               Odpowiedz(1)
               f.Button_Kasuj_Zaznaczone.PerformClick()
               Assert.Equal({"U-03", "U-04"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_Cecha"))
               Assert.Equal(2, CInt(linia.Cells("DataGridView_DOK_POZ_SKAN").Value))
               Odpowiedz(2)
               f.Button_Kasuj_Pozycje_ALL.PerformClick()
               Assert.Equal(2, f.DGV_Pozycje.Rows.Count)
               Odpowiedz(1)
               f.Button_Kasuj_Pozycje_ALL.PerformClick()
               Assert.Equal(0, f.DGV_Pozycje.Rows.Count)
               ' After removing everything, the scan cell is blank rather than 0.
               Assert.Equal("", linia.Cells("DataGridView_DOK_POZ_SKAN").Value)
               f.TextBox_SKANUJ.Text = "X"
               f.Button_Wyczysc.PerformClick()
               Assert.Equal("", f.TextBox_SKANUJ.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub The_contractor_dialog_filters_and_confirms_and_cancelling_leaves_it_undetermined()
        UI(Sub()
               Dim f As Form1 = Okno("RB_WZ")
               Dim wszystkich As Integer = 0
               Dim znalezione As New List(Of String)
               ' Armed before the click because the contractor dialog blocks until OK or Close.
               ' Both "sklep b" and "warsz" are expected to find only BETA.
               Gdy_Otwarte("Form_KNT", Sub(k As Form_KNT)
                                           wszystkich = k.DGV_KNT.Rows.Count
                                           For Each tekst In {"sklep b", "warsz"}
                                               k.TextBox_KNT.Text = tekst
                                               k.Button_Filtruj_KNT.PerformClick()
                                               znalezione.AddRange(Kolumna(k.DGV_KNT, "DGV_KNT_KOD"))
                                           Next
                                           k.TextBox_KNT.Text = "alf"
                                           k.Button_Filtruj_KNT.PerformClick()
                                           k.DGV_KNT.Rows(0).Selected = True
                                           k.Button_OK.PerformClick()
                                       End Sub)
               f.Button_KNT.PerformClick()
               Assert.Equal(3, wszystkich)
               Assert.Equal({"BETA", "BETA"}, znalezione)
               ' Confirming shows the name with a trailing space and stores the contractor's id 2
               ' in Tag.
               Assert.Equal("Hurtownia Alfa ", f.Label_KNT.Text)
               Assert.Equal(2, CInt(f.Label_KNT.Tag))
               ' Closing without OK resets the label to "!NIEOKREŚLONY!" with Tag 1.
               Gdy_Otwarte("Form_KNT", Sub(k) k.Close())
               f.Button_KNT.PerformClick()
               Assert.Equal("!NIEOKREŚLONY!", f.Label_KNT.Text)
               Assert.Equal(1, CInt(f.Label_KNT.Tag))
           End Sub)
    End Sub

End Class
