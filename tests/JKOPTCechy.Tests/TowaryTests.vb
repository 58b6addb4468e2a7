Imports JK_OPT_Cechy

''' <summary>
''' Checks how Form1 lists products: ticks in the group tree choose which appear, the text filter
''' narrows them and WZ mode lists only products in stock. Every test starts from Okno's default
''' instance. The tree test ticks the root again at the end so later tests see all four products.
''' </summary>
<Collection("UI")>
Public Class TowaryTests

    <Fact>
    Public Sub Products_of_the_ticked_groups_follow_the_text_filter_and_its_clearing()
        UI(Sub()
               Dim f As Form1 = Okno("RB_PZ")
               Assert.Equal({"KABEL-03", "MLOTEK-01", "WKRETAK-02", "ZLACZKA-04"}, Kolumna(f.DGV_Towary, "DGV_Towary_Kod"))
               ' Unfiltered, the name header carries "( TOP 50 )". After any filter it reads just
               ' "Nazwa".
               Assert.Equal("Nazwa ( TOP 50 )", f.DGV_Towary_Nazwa.HeaderText)
               ' Each text is expected to leave exactly one product, and "młotek" shows that
               ' Polish letters are matched.
               For Each proba In {({"czerwony", "MLOTEK-01"}), ({"ELTRAX", "KABEL-03"}), ({"0000028", "WKRETAK-02"}), ({"Z-4", "ZLACZKA-04"}), ({"młotek", "MLOTEK-01"})}
                   f.TextBox_Filtr_TWR.Text = proba(0)
                   f.Button_Filtruj_TWR.PerformClick()
                   Assert.Equal({proba(1)}, Kolumna(f.DGV_Towary, "DGV_Towary_Kod"))
               Next
               Assert.Equal("Nazwa", f.DGV_Towary_Nazwa.HeaderText)
               f.TextBox_SKANUJ.Text = "X-01"
               f.TextBox_Filtr_TWR.Text = "brak"
               f.Button_Filtruj_TWR.PerformClick()
               ' With the filter leaving no product to add to, the scan text produces no position.
               f.Button_DoDokumentu.PerformClick()
               Assert.Equal(0, f.DGV_Pozycje.Rows.Count)
               f.Button_Filtruj_TWR_Kasuj.PerformClick()
               Assert.Equal("", f.TextBox_Filtr_TWR.Text)
               Assert.Equal(4, f.DGV_Towary.Rows.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub Ticking_a_group_ticks_its_children_and_lists_its_products_and_linked_ones()
        UI(Sub()
               Dim f As Form1 = Okno("RB_PZ")
               Dim glowna As TreeNode = f.TreeView_Grupy.Nodes(0)
               ' Unticking the root also unticks nested groups such as the one under the second
               ' child.
               glowna.Checked = False
               Assert.False(glowna.Nodes(1).Nodes(0).Checked)
               glowna.Nodes(0).Checked = True
               Assert.Equal({"KABEL-03", "ZLACZKA-04"}, Kolumna(f.DGV_Towary, "DGV_Towary_Kod"))
               glowna.Nodes(0).Checked = False
               glowna.Nodes(1).Checked = True
               Assert.True(glowna.Nodes(1).Nodes(0).Checked)
               ' ZLACZKA-04 is listed under both the first and second groups, so ticking either
               ' lists it.
               Assert.Equal({"MLOTEK-01", "WKRETAK-02", "ZLACZKA-04"}, Kolumna(f.DGV_Towary, "DGV_Towary_Kod"))
               glowna.Checked = True
           End Sub)
    End Sub

    <Fact>
    Public Sub WZ_lists_only_products_available_in_the_warehouse_with_the_quantity()
        UI(Sub()
               Dim f As Form1 = Okno("RB_WZ")
               ' In WZ mode the product with nothing in stock is left out and the available
               ' quantity column is shown, 3 for MLOTEK-01.
               Assert.DoesNotContain("ZLACZKA-04", Kolumna(f.DGV_Towary, "DGV_Towary_Kod"))
               Assert.True(f.DGV_Towary_Dostepne.Visible)
               Wybierz(f.DGV_Towary, "DGV_Towary_Kod", "MLOTEK-01")
               Assert.Equal(3D, CDec(f.DGV_Towary.SelectedRows(0).Cells("DGV_Towary_Dostepne").Value))
               f._Czy_Sprawdzac_Cechy_W_Optimie = True
               Skanuj(f, "A-01-02 X-00")
               Assert.Equal({"OK", "Brak w Optimie"}, Kolumna(f.DGV_Pozycje, "DGV_Pozycje_STATUS"))
           End Sub)
    End Sub

End Class
