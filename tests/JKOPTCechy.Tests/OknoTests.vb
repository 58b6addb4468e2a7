Imports JK_Bibliotekax_4
Imports JK_OPT_Cechy

''' <summary>
''' Exercises the options window, stored parameters, the status window and splitter memory, with
''' every step run on the shared UI thread through UI. Settings are written with Rejestr_Zapisz and
''' read back with Rejestr_Odczytaj. Two tests then create a fresh Form1 to show that the stored
''' value is picked up when the window loads. The first test writes "Nie" back at the end so that
''' later tests start with the Optima check off.
''' </summary>
<Collection("UI")>
Public Class OknoTests

    <Fact>
    Public Sub The_options_window_shows_the_registered_parameters_and_a_change_is_read_at_the_next_start()
        UI(Sub()
               Dim f As Form1 = Okno("RB_PZ")
               Dim nazwy As New List(Of String)
               ' The handler must be armed before the menu click below. The assertions right after
               ' that click expect it to have already run, so the options window is filled in and
               ' confirmed from inside the click by the polling timer.
               Gdy_Otwarte("Form_Opcje", Sub(o)
                                             nazwy.AddRange(From c As Control In o.Controls Where TypeOf c Is Label Select c.Text)
                                             ' Each control is looked up by its parameter's text
                                             ' as the key, so this also checks that the stored
                                             ' warehouse ID is shown as "1".
                                             Assert.Equal("1", o.Controls("ID magazynu").Text)
                                             CType(o.Controls("Czy sprawdzać cechy w Optimie <Tak/Nie>"), ComboBox).SelectedItem = "Tak"
                                             CType(o.Controls("Button_OK"), Button).PerformClick()
                                         End Sub)
               f._Form_Opcje.Items(0).PerformClick()
               ' The test expects one label per registered parameter, eight in all.
               Assert.Equal(8, nazwy.Count)
               Assert.Contains("Filtr SQL towarów", nazwy)
               Assert.Equal("Tak", JK_Rejestry.Rejestr_Odczytaj("Czy sprawdzać cechy w Optimie <Tak/Nie>", False))
               ' A new instance is needed because Okno forces the flag to False on the default
               ' one. Only a fresh load shows that the stored "Tak" is read at start.
               Dim nowe As New Form1
               nowe.Show()
               Assert.True(nowe._Czy_Sprawdzac_Cechy_W_Optimie)
               nowe.Dispose()
               JK_Rejestry.Rejestr_Zapisz("Czy sprawdzać cechy w Optimie <Tak/Nie>", "Nie", False)
           End Sub)
    End Sub

    <Fact>
    Public Sub A_parameter_keeps_its_stored_value_and_a_missing_one_gives_the_default()
        ' Adding a parameter with a default must not overwrite a stored value. A name that was
        ' never stored takes the default.
        UI(Sub()
               JK_Rejestry.Rejestr_Zapisz("Test parametru", "zapisany", False)
               MyApp_Par_Dodatkowe.AddNew("Test parametru", "domyślny")
               MyApp_Par_Dodatkowe.AddNew("Test nowego parametru", "domyślny")
               Assert.Equal("zapisany", JK_Rejestry.Rejestr_Odczytaj("Test parametru", False))
               Assert.Equal("domyślny", JK_Rejestry.Rejestr_Odczytaj("Test nowego parametru", False))
               ' A missing key read with False as its default gives a Boolean. Its text is
               ' upper-cased so the comparison does not depend on the case ToString uses.
               Assert.Equal("FALSE", JK_Rejestry.Rejestr_Odczytaj("Test braku", False).ToString.ToUpper)
               Assert.Equal("5", JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa("Test dopisania", 5))
               ' The second call finds "5" already stored, so 7 is ignored and the stored text is
               ' returned.
               Assert.Equal("5", JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa("Test dopisania", 7))
           End Sub)
    End Sub

    <Fact>
    Public Sub The_status_window_colours_and_counts_errors_and_warnings_and_closing_starts_anew()
        UI(Sub()
               ' Closing first zeroes the counters and rows left by earlier tests, as the last
               ' assertion shows closing does.
               Form_Status_Zamknij_Okno()
               ' The prefixes "#C", "#P" and "#Z" choose red, orange and light green and are
               ' removed from the text. Only "#C" and "#P" raise the error and warning counters.
               Form_Status_Dodaj_Opis("#CBłąd")
               Form_Status_Dodaj_Opis("#PUwaga")
               Form_Status_Dodaj_Opis("#ZGotowe")
               Form_Status_Dodaj_Opis("Zwykły opis", True)
               Assert.Equal({"Błąd", "Uwaga", "Gotowe", "Zwykły opis"}, Linie_Statusu)
               Assert.Equal({Color.Red, Color.Orange, Color.LightGreen, Color.Empty},
                            From r As DataGridViewRow In Form_Status_Okno.DGV_Status.Rows Select r.DefaultCellStyle.BackColor)
               Assert.Equal({1, 1}, {Form_Status_Bledow, Form_Status_Ostrzezen})
               Assert.True(Form_Status_Okno.Visible)
               ' The toggle hides only the grid. The second click shows it again before the window
               ' is closed.
               Form_Status_Okno.Button_Ukryj_Pokaz.PerformClick()
               Assert.False(Form_Status_Okno.DGV_Status.Visible)
               Form_Status_Okno.Button_Ukryj_Pokaz.PerformClick()
               Form_Status_Okno.Close()
               Assert.False(Form_Status_Okno.Visible)
               Assert.Equal({0, 0, 0}, {Form_Status_Bledow, Form_Status_Ostrzezen, Form_Status_Okno.DGV_Status.Rows.Count})
           End Sub)
    End Sub

    <Fact>
    Public Sub Splitter_positions_are_kept_for_the_next_start()
        UI(Sub()
               Dim f As Form1 = Okno("RB_PZ")
               ' Setting the distance is expected to store it at once under the container's name,
               ' with no save step.
               f.SplitContainer_Srodkowy.SplitterDistance = 450
               Assert.Equal("450", JK_Rejestry.Rejestr_Odczytaj("SplitContainer_Srodkowy", ""))
               Dim nowe As New Form1
               nowe.Show()
               Assert.Equal(450, nowe.SplitContainer_Srodkowy.SplitterDistance)
               nowe.Dispose()
           End Sub)
    End Sub

End Class
