Imports JK_Bibliotekax_4
Imports JK_OPT_Cechy

''' <summary>
''' Checks what a newly created Form1 shows once loaded, and that a location attribute that is
''' absent or in the wrong format blocks it. Each test makes and disposes its own instance, so the
''' default instance used by Okno is untouched.
''' </summary>
<Collection("UI")>
Public Class StartTests

    <Fact>
    Public Sub Start_opens_in_RO_mode_with_the_version_the_tree_and_the_documents()
        UI(Sub()
               Dim f As New Form1
               f.Show()
               Assert.Equal("OPT Cechy [ver.1.0.0.0]  wersja demo", f.Text)
               Assert.True(f.RB_ROWZ.Checked)
               Assert.Equal("Grupa główna", f.TreeView_Grupy.Nodes(0).Text)
               Assert.Equal({"ELEKTRYKA", "NARZEDZIA"}, (From n As TreeNode In f.TreeView_Grupy.Nodes(0).Nodes Select n.Text).ToArray)
               Assert.Equal("MLOTKI", f.TreeView_Grupy.Nodes(0).Nodes(1).Nodes(0).Text)
               Assert.Equal({"RO/1/2026"}, Kolumna(f.DataGridView_DOK, "DataGridView_DOK_Numer").ToArray)
               Assert.Equal(4, f.DGV_Towary.Rows.Count)
               f.Dispose()
           End Sub)
    End Sub

    <Fact>
    Public Sub An_attribute_that_is_missing_or_has_another_format_blocks_the_window_with_a_red_message()
        UI(Sub()
               For Each kod As String In {"BRAK", "WAGA"}
                   JK_Rejestry.Rejestr_Zapisz("Kod atrybutu dla lokalizacji", kod, False)
                   Dim f As New Form1
                   ' The message appears while the form loads, so the answer is armed before Show.
                   ' The blocked form builds no group tree.
                   Odpowiedz(1)
                   f.Show()
                   Assert.True(f._Blokada)
                   Assert.Contains(kod, Komunikaty.Last)
                   Assert.Equal(0, f.TreeView_Grupy.Nodes.Count)
                   f.Dispose()
               Next
               ' Restores the attribute code so later forms load without the blocking message.
               JK_Rejestry.Rejestr_Zapisz("Kod atrybutu dla lokalizacji", "LOKALIZACJA", False)
           End Sub)
    End Sub

End Class
