' A product-picking form that works against the Optima database. Form1_Load reads settings from
' the registry and looks up the configured location attribute. It then builds _Tab_Lokalizacja,
' either from free values stored in TraSElemCechy (attribute format 1) or from the predefined list
' in DefAtrElem (format 3), and fills the group tree. Checking or selecting groups, or entering
' filter text, runs Wczytaj_Towary, which composes one SQL WHERE clause and binds the result to
' DGV_Towary. Button_Zapisz checks the scanned rows in DGV_Pozycje before handing off to
' GenerujDokumenty. _load mutes selection and splitter handlers during startup, and _Blokada stops
' group loading when the attribute setup is unusable.
Imports System.IO.Directory
Imports JK_Bibliotekax_4
Imports JK_Bibliotekax_4.Module_JK_Tabele

 
Partial Public Class Form1


    Inherits JK_Bibliotekax_4.Form_Pusta

    ''' <summary>
    ''' Stays True until the very end of Form1_Load; DGV_Towary_SelectionChanged and the
    ''' SplitterMoved handlers exit early while it is set, so restoring splitter positions at
    ''' startup does not write them straight back to the registry.
    ''' </summary>
    Public _load As Boolean = True

    ''' <summary>
    ''' Raw SQL condition appended with " and " to the product query; an empty value adds nothing.
    ''' Its registry default, registered in New, is "Twr_Typ = 1".
    ''' </summary>
    Public _Filtr_Towarow As String = ""

    ''' <summary>
    ''' Attribute code matched against DeA_Kod at load and also shown as the header of the location
    ''' column in DGV_Pozycje.
    ''' </summary>
    Public _Lokalizacja As String = ""

    ''' <summary>
    ''' Set when the attribute is missing or has an unsupported format; Wczytaj_Grupy is then
    ''' skipped, so the group tree stays empty and no products can be listed.
    ''' </summary>
    Public _Blokada As Boolean = False

    ''' <summary>
    ''' Passed to JK_Dostepne_Dostawy when RB_WZ is checked; at load it is assigned from the
    ''' registry string by implicit conversion.
    ''' </summary>
    Public _ID_Magazynu As Integer = 1

    ''' <summary>
    ''' Mirrors the DeA_Format accepted at load: 1 for free-value attributes, 3 for list attributes.
    ''' </summary>
    Public _Lokalizacja_Format As Integer = 1

    ''' <summary>
    ''' True only when the trimmed, upper-cased registry text equals "TAK", so "tak" or " Tak " also
    ''' enable it and any other text disables it.
    ''' </summary>
    Public _Czy_Sprawdzac_Cechy_W_Optimie As Boolean = False

    Private Dodawanie As Boolean = False

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        SS_Dolny.Visible = True
        SS_Gorny.Visible = True

        TSL_Status.Text = ""

        TSL_Status.Visible = True

        demo = JK_Bibliotekax_4.Module_JK_Licencja._Czy_Wersja_Demo

        JK_Bibliotekax_4.JK_Rejestry.Rejestr_Zapisz("Parametry2", JK_Bibliotekax_4.Module_JK_Funkcje.JK_Kr(JK_Bibliotekax_4.Module_JK_Funkcje.JK_Kr(CDate(Date.Now).ToString + CStr(12345), True, ""), True, ""), False)

        Me.Text = "OPT Cechy [ver." & My.Application.Info.Version.ToString & "]" & IIf(demo, "  wersja demo", "")

        _Filtr_Towarow = JK_Rejestry.Rejestr_Odczytaj("Filtr SQL towarów", False).ToString.Trim

        _Lokalizacja = JK_Rejestry.Rejestr_Odczytaj("Kod atrybutu dla lokalizacji", False).ToString.Trim

        ' With the default registered in New this header reads "LOKALIZACJA".
        DGV_Pozycje.Columns("DGV_Pozycje_Cecha").HeaderText = _Lokalizacja

        _Czy_Sprawdzac_Cechy_W_Optimie = JK_Rejestry.Rejestr_Odczytaj("Czy sprawdzać cechy w Optimie <Tak/Nie>", False).ToString.Trim.ToUpper = "TAK"

        _ID_Magazynu = JK_Rejestry.Rejestr_Odczytaj("ID magazynu", False).ToString.Trim

        _Dodatkowe_ID_Atrybutow = JK_Rejestry.Rejestr_Odczytaj("Dodatkowe ID atrybutów do przeszukiwania <'1,55,23'>", False).ToString.Trim

        ' Integer division gives the fallback that is stored when the key is absent, e.g. a width
        ' of 900 gives 300.
        SplitContainer_Srodkowy.SplitterDistance = (JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa("SplitContainer_Srodkowy", SplitContainer_Srodkowy.Width \ 3))

        ' Fallback is two thirds of the height: for a height of 600, (600 \ 3) * 2 = 400.
        SplitContainer_Skan_Pozycje.SplitterDistance = (JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa("SplitContainer_Skan_Pozycje", (SplitContainer_Skan_Pozycje.Height \ 3) * 2))

        SplitContainer_Grupy_Towary.SplitterDistance = (JK_Rejestry.Rejestr_Odczytaj_DopiszJakNieMa("SplitContainer_Grupy_Towary", SplitContainer_Grupy_Towary.Height \ 3))

        Label_KNT.Text = "!NIEOKREŚLONY!"
        Label_KNT.Tag = 1

        ' Only attributes with DeA_Typ = 1 qualify; apostrophes in the code are doubled so the
        ' value stays one SQL string literal.
        Dim _Tab_Atrybut = Tabela_Select("DeA_DeAId, DeA_Format", "CDN.DefAtrybuty", "(DeA_Kod = '" & _Lokalizacja.Replace("'", "''") & "') AND (DeA_Typ = 1)", "", False, 0)

        If _Tab_Atrybut.Rows.Count = 0 Then
            JK_Komunikat(JK_Funkcje_Graficzne._Tlo.Czerwony, JK_Funkcje_Graficzne._Ikona.Stop_, "", "|Brak atrybutu " & _Lokalizacja & " ustawionego w konfiguracji!||Dalsza praca nie będzie mozliwa!", "", JK_Funkcje_Graficzne._Button_Ikona.OK, "", JK_Funkcje_Graficzne._Button_Ikona.Brak, True, -1, DialogResult.OK, -1, "", JK_Funkcje_Graficzne._Button_Ikona.Brak, Nothing)
            _Blokada = True
        Else

            ' Only formats 1 and 3 are handled; any other format leads to the error message and
            ' _Blokada.
            If (_Tab_Atrybut.Rows(0).Item("DeA_Format") = 1 Or _Tab_Atrybut.Rows(0).Item("DeA_Format") = 3) Then

                _Lokalizacja_ID = _Tab_Atrybut.Rows(0).Item("DeA_DeAId")

                If _Tab_Atrybut.Rows(0).Item("DeA_Format") = 1 Then

                    ' For format 1 each TraSElemCechy row can hold the attribute in any of ten
                    ' slots, so the CASE takes the value from whichever slot carries
                    ' _Lokalizacja_ID, and rows without it collapse into '*brak lokalizacji*'.
                    ' Every row gets id -1 because free values have no element id. DISTINCT and
                    ' the ordering by wartosc give one sorted row per value.
                    _Tab_Lokalizacja = Tabela_Select("DISTINCT -1 as id, " & _
                                                     "CASE " & _
                                                     "WHEN tsc_Cecha1_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha1_Wartosc " & _
                                                     "WHEN tsc_Cecha2_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha2_Wartosc " & _
                                                     "WHEN tsc_Cecha3_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha3_Wartosc " & _
                                                     "WHEN tsc_Cecha4_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha4_Wartosc " & _
                                                     "WHEN tsc_Cecha5_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha5_Wartosc " & _
                                                     "WHEN tsc_Cecha6_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha6_Wartosc " & _
                                                     "WHEN tsc_Cecha7_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha7_Wartosc " & _
                                                     "WHEN tsc_Cecha8_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha8_Wartosc " & _
                                                     "WHEN tsc_Cecha9_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha9_Wartosc " & _
                                                     "WHEN tsc_Cecha10_DeAId = " & _Lokalizacja_ID & " THEN tsc_Cecha10_Wartosc ELSE '*brak lokalizacji*' END as wartosc", _
                                                     "CDN.TraSElemCechy", "", "wartosc", False, 0)

                    _Lokalizacja_Format = 1

                Else

                    ' For format 3 the allowed values come from the attribute's element list, and
                    ' id carries each element's DAE_DAEId.
                    _Tab_Lokalizacja = Tabela_Select("DAE_Wartosc as wartosc, DAE_DAEId as id", "CDN.DefAtrElem", "(DAE_DeAId = " & _Lokalizacja_ID & ")", "DAE_Wartosc", False, 0)

                    _Lokalizacja_Format = 3

                End If

            Else
                JK_Komunikat(JK_Funkcje_Graficzne._Tlo.Czerwony, JK_Funkcje_Graficzne._Ikona.Stop_, "", "|Źle skonfigurowany atrybut " & _Lokalizacja & " w Optime!||Dalsza praca nie będzie mozliwa!", "", JK_Funkcje_Graficzne._Button_Ikona.OK, "", JK_Funkcje_Graficzne._Button_Ikona.Brak, True, -1, DialogResult.OK, -1, "", JK_Funkcje_Graficzne._Button_Ikona.Brak, Nothing)
                _Blokada = True
            End If

        End If

        ' Grouping is loaded only after _Tab_Lokalizacja is ready and only when the attribute
        ' check passed.
        If Not _Blokada Then Wczytaj_Grupy()

        _load = False

        ' Set after _load is cleared, so any handler attached to this radio button runs with
        ' startup already finished.
        RB_ROWZ.Checked = True


    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        MyApp_Par_Dodatkowe.AddNew("Filtr SQL towarów", "Twr_Typ = 1")

        ' The defaults registered here are the keys Form1_Load reads back, so their texts must
        ' match the Rejestr_Odczytaj keys exactly.
        MyApp_Par_Dodatkowe.AddNew("Kod atrybutu dla lokalizacji", "LOKALIZACJA")


        ' The default keeps its single quotes because the value is pasted verbatim as the first
        ' argument of JK_Oddaj_TwrID_dla_Cechy, where it must arrive as a SQL string literal.
        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("Dodatkowe ID atrybutów do przeszukiwania <'1,55,23'>", "'55,12'")

        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("ID magazynu", "1")

        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("Generuj dokumenty do bufora <Tak/Nie>", "Tak", "", JK_Bibliotekax_4.JK_Struktury.MyApp_Par_Dodatkowe_Class.Par_Dodatkowy.MyApp_Par_Dodatkowe_Enum_Typ_Elementow.ComboBox, {"Tak", "Nie"})

        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("Zamykaj okno statusu jak nie ma błędów <Tak/Nie>", "Tak", "", JK_Bibliotekax_4.JK_Struktury.MyApp_Par_Dodatkowe_Class.Par_Dodatkowy.MyApp_Par_Dodatkowe_Enum_Typ_Elementow.ComboBox, {"Tak", "Nie"})

        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("Czy dopełniać do pełnego RO w przypadku braku zeskanowanych pozycji <Tak/Nie>", "Nie", "", JK_Bibliotekax_4.JK_Struktury.MyApp_Par_Dodatkowe_Class.Par_Dodatkowy.MyApp_Par_Dodatkowe_Enum_Typ_Elementow.ComboBox, {"Tak", "Nie"})

        JK_Bibliotekax_4.JK_Module1.MyApp_Par_Dodatkowe.AddNew("Czy sprawdzać cechy w Optimie <Tak/Nie>", "Nie", "", JK_Bibliotekax_4.JK_Struktury.MyApp_Par_Dodatkowe_Class.Par_Dodatkowy.MyApp_Par_Dodatkowe_Enum_Typ_Elementow.ComboBox, {"Tak", "Nie"})


        ' Set before Ustal_Connection so the connection setup runs in Optima mode.
        JK_Bibliotekax_4.Module_JK_Tabele._Wspolpraca_Z_Optima = True

        JK_Bibliotekax_4.Module_JK_Tabele.Ustal_Connection(Me, True, "KB;KP", True)


        ' A False Tag after the connection step makes End terminate the whole application before
        ' Funkcja_SQL runs or the form appears.
        If Me.Tag = False Then

            End

        End If

        Funkcja_SQL()


    End Sub

    ''' <summary>
    ''' Counterpart of Form1_SizeChanged: minimizing hides the form, and double-clicking the tray
    ''' icon shows it again and restores the normal window state.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then Me.Hide()
    End Sub

    Private Sub Wczytaj_Towary()


        ' Without filter text the query is capped at 50 rows, and the Nazwa column header says so;
        ' any filter text removes the cap.
        Dim _Top As String = " top(50) "
        Dim _Dostepne As String = ""



        ' Runs before Module_TreeView.TreeView_CheckList is read twice in the WHERE clause below,
        ' using the same TreeView_Grupy.
        Module_TreeView.TreeView_OddajChecked(TreeView_Grupy)


        Dim _Filtr_SQL_Dostepne As String = ""

        If TextBox_Filtr_TWR.Text.Trim <> "" Then
            _Top = ""

            ' Search text matches either products returned by JK_Oddaj_TwrID_dla_Cechy for the
            ' extra attribute ids, or code, name, EAN or catalogue number by substring. Each use
            ' doubles apostrophes, e.g. O'Neil becomes O''Neil.
            _Filtr_SQL_Dostepne = "(twr_twrid in (SELECT TwrID FROM dbo.JK_Oddaj_TwrID_dla_Cechy(" & _Dodatkowe_ID_Atrybutow & ", '" & TextBox_Filtr_TWR.Text.Trim.Replace("'", "''") & "') ) or " & _
                "( Twr_Kod like '%" & TextBox_Filtr_TWR.Text.Trim.Replace("'", "''") & "%' or Twr_Nazwa like '%" & TextBox_Filtr_TWR.Text.Trim.Replace("'", "''") & "%' or Twr_EAN like '%" & TextBox_Filtr_TWR.Text.Trim.Replace("'", "''") & "%' or Twr_NumerKat like '%" & TextBox_Filtr_TWR.Text.Trim.Replace("'", "''") & "%' ) ) "
        End If

        If RB_WZ.Checked Then

            ' For outgoing documents a product must also have at least one row from
            ' JK_Dostepne_Dostawy in the configured warehouse; this condition is joined to any
            ' search condition built above.
            _Filtr_SQL_Dostepne = JK_Bibliotekax_4.Module_JK_Funkcje.JK_Czy_Puste(_Filtr_SQL_Dostepne, " and ", True) & " ( exists( select * from [dbo].[JK_Dostepne_Dostawy](Twr_TwrId ," & _ID_Magazynu & ",   0) ) ) " ' dla dokumentów wychodzących

            ' Adds a Dostepne column with the summed available quantity, with ISNULL turning a
            ' product without rows into 0. The trailing comma is needed because this text sits in
            ' front of the fixed column list.
            _Dostepne = " ISNULL((SELECT SUM(Tsd_IloscDostepna) AS Expr1 FROM dbo.JK_Dostepne_Dostawy(CDN.Towary.Twr_TwrId," & _ID_Magazynu & " , 0)), 0) AS Dostepne ,"

            DGV_Towary_Dostepne.Visible = True

        End If


        ' A product is listed only if it has the location attribute, is active, and belongs to a
        ' checked group through its main group (Twr_TwGGIDNumer) or through a membership row in
        ' TwrGrupy (GIDTyp 16, GrOTyp -16). The configured filter and the search or availability
        ' filter are then ANDed on, and rows are sorted by Twr_Kod.
        Dim _Tab_Towary As DataTable = Tabela_Select(_Top & _Dostepne & " Twr_EAN, Twr_twrid, twr_kod, twr_Nazwa ", "cdn.towary", "exists (SELECT TwA_TwrId " & _
                                                     "FROM CDN.TwrAtrybuty WHERE (TwA_DeAId = " & _Lokalizacja_ID & ") AND (TwA_TwrId = Twr_TwrID)) and " & _
                                                     "((Twr_TwGGIDNumer in (" & Module_TreeView.TreeView_CheckList & ")) OR " & _
                                                        "EXISTS (SELECT     TwG_GIDNumer AS TwrID, TwG_GrONumer " & _
                                                        "FROM CDN.TwrGrupy WHERE (TwG_GIDTyp = 16) AND (TwG_GrOTyp = - 16) AND (TwG_GIDNumer = CDN.Towary.Twr_TwrId) " & _
                                                            "AND (TwG_GrONumer in (" & Module_TreeView.TreeView_CheckList & ")))) and " & _
                                                        "Twr_NieAktywny = 0 " & _
                                                        IIf(_Filtr_Towarow.Trim <> "", " and " & _Filtr_Towarow, "") & _
                                                        IIf(_Filtr_SQL_Dostepne.Trim <> "", " and " & _Filtr_SQL_Dostepne, ""), "Twr_Kod", False, 0)



        ' Keeps the grid to its designer columns instead of adding one for every query column.
        DGV_Towary.AutoGenerateColumns = False

        ' With neither radio button checked the Dostepne column keeps its current visibility.
        If RB_PZ.Checked Then DGV_Towary_Dostepne.Visible = False

        If RB_WZ.Checked Then DGV_Towary_Dostepne.Visible = True


        DGV_Towary.DataSource = _Tab_Towary


        If TextBox_Filtr_TWR.Text.Trim <> "" Then
            DGV_Towary.Columns("DGV_Towary_Nazwa").HeaderText = "Nazwa"
        Else
            DGV_Towary.Columns("DGV_Towary_Nazwa").HeaderText = "Nazwa ( TOP 50 )"
        End If

    End Sub

    ''' <summary>
    ''' Enter in the filter box reuses the button handler, so both paths reload products in the same
    ''' way.
    ''' </summary>
    Private Sub TextBox_Filtr_TWR_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_Filtr_TWR.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button_Filtruj_TWR_Click(sender, e)
        End If
    End Sub

    Private Sub Button_Filtruj_TWR_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_TWR.Click
        Wczytaj_Towary()

        If RB_LISTA_CECH.Checked Then Wczytaj_Cechy()

    End Sub

    Private Sub Button_Filtruj_TWR_Kasuj_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_TWR_Kasuj.Click
        TextBox_Filtr_TWR.Text = ""

        Wczytaj_Towary()

        If RB_LISTA_CECH.Checked Then Wczytaj_Cechy()

    End Sub
    ''' <summary>
    ''' Ignored during startup. With _TypDokumentu below zero, picking a product enables scanning
    ''' for it; with an empty selection DGV_Pozycje is unbound and scanning is disabled.
    ''' </summary>
    Private Sub DGV_Towary_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Towary.SelectionChanged


        If _load Then Exit Sub


        Dim _ID As Integer = -1

        If DGV_Towary.SelectedRows.Count > 0 Then

            If _TypDokumentu < 0 Then

                Label_Skanowanie.Text = "Zeskanuj kod / kody dla towaru: " & DGV_Towary.SelectedRows.Item(0).Cells("DGV_Towary_Kod").Value
                TextBox_SKANUJ.Enabled = True

            End If

            oo()

            If RB_LISTA_CECH.Checked Then Wczytaj_Cechy()

        Else

            DGV_Pozycje.DataSource = Nothing


            If _TypDokumentu < 0 Then

                Label_Skanowanie.Text = "Wybierz towar!"
                TextBox_SKANUJ.Enabled = False

            End If

        End If

    End Sub

    ''' <summary>
    ''' Acts only when TreeView_CheckBegin is False and resets it afterwards, so check changes made
    ''' while TreeView_AfterCheck runs with the flag raised do not each reload; one Wczytaj_Towary
    ''' follows.
    ''' </summary>
    Private Sub TreeView_Grupy_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeView_Grupy.AfterCheck

        If Module_TreeView.TreeView_CheckBegin = False Then

            Module_TreeView.TreeView_AfterCheck(e.Node)

            Module_TreeView.TreeView_CheckBegin = False

            Wczytaj_Towary()


        End If

    End Sub

    Private Sub TreeView_Grupy_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView_Grupy.AfterSelect
        Wczytaj_Towary()
    End Sub

    ''' <summary>
    ''' Rows are ordered by Sciezka, so a parent node is added before its children; Nodes.Find
    ''' searches the whole tree by the GrONumer key, and a group whose parent is not found is
    ''' skipped. Each node's Tag keeps its parent number.
    ''' </summary>
    Private Sub Wczytaj_Grupy()

        Try

            Dim _Tab_TwrGrupy As DataTable = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select("*", _
                                                                                            "CDN.TwrGrupyView", _
                                                                                             "Poziom <> 0", _
                                                                                            "Sciezka", False, 0)


            TreeView_Grupy.Nodes.Add("0", "Grupa główna").Tag = "-1"

            For Each _Row As DataRow In _Tab_TwrGrupy.Rows

                Dim _TreeNodes() As TreeNode = TreeView_Grupy.Nodes.Find(_Row("GrONumer"), True)

                If _TreeNodes.Length > 0 Then
                    _TreeNodes(0).Nodes.Add(_Row("GIDNumer"), _Row("Kod").ToString).Tag = _Row("GrONumer")
                End If

            Next

            ' Checking the root raises AfterCheck, which does not test _load, so the first product
            ' list is loaded here while the form is still starting.
            TreeView_Grupy.Nodes.Item(0).Checked = True

            TreeView_Grupy.Nodes.Item(0).Expand()

        Catch ex As Exception

            JK_Bibliotekax_4.Module_JK_Funkcje.oo()

        End Try

    End Sub

    Private Sub SplitContainer_Grupy_Towary_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer_Grupy_Towary.Paint

    End Sub

    Private Sub SplitContainer_Skan_Pozycje_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer_Skan_Pozycje.Paint

    End Sub

    Private Sub SplitContainer_Srodkowy_Disposed(sender As Object, e As EventArgs) Handles SplitContainer_Srodkowy.Disposed

    End Sub

    Private Sub SplitContainer_Srodkowy_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer_Srodkowy.Paint

    End Sub


    ''' <summary>
    ''' Saves under the same key that Form1_Load reads, so the layout is restored on the next start.
    ''' </summary>
    Private Sub SplitContainer_Srodkowy_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer_Srodkowy.SplitterMoved

        If _load Then Exit Sub


        Dim _SplitContainer As SplitContainer = sender
        JK_Bibliotekax_4.JK_Rejestry.Rejestr_Zapisz("SplitContainer_Srodkowy", _SplitContainer.SplitterDistance, False)


    End Sub

    Private Sub SplitContainer_Grupy_Towary_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer_Grupy_Towary.SplitterMoved

        If _load Then Exit Sub

        Dim _SplitContainer As SplitContainer = sender
        JK_Bibliotekax_4.JK_Rejestry.Rejestr_Zapisz("SplitContainer_Grupy_Towary", _SplitContainer.SplitterDistance, False)


    End Sub

    Private Sub SplitContainer_Skan_Pozycje_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer_Skan_Pozycje.SplitterMoved

        If _load Then Exit Sub

        Dim _SplitContainer As SplitContainer = sender
        JK_Bibliotekax_4.JK_Rejestry.Rejestr_Zapisz("SplitContainer_Skan_Pozycje", _SplitContainer.SplitterDistance, False)

    End Sub

    ''' <summary>
    ''' With no document (_TypDokumentu below zero) the row is simply removed. Otherwise the first
    ''' DataGridView_DOK_POZ row with the same ID has its scanned count lowered by one before
    ''' removal, which keeps that counter equal to the remaining scans.
    ''' </summary>
    Private Sub Button_Kasuj_Pozycje_Click(sender As Object, e As EventArgs) Handles Button_Kasuj_Pozycje.Click


        If DGV_Pozycje.SelectedRows.Count > 0 Then

            If _TypDokumentu < 0 Then
                DGV_Pozycje.Rows.RemoveAt(DGV_Pozycje.SelectedRows.Item(0).Index)
            Else

                For Each Row As DataGridViewRow In DataGridView_DOK_POZ.Rows
                    If DGV_Pozycje.Rows.Item(DGV_Pozycje.SelectedRows.Item(0).Index).Cells("DGV_Pozycje_ID").Value = Row.Cells("DataGridView_DOK_POZ_ID").Value Then
                        Row.Cells("DataGridView_DOK_POZ_SKAN").Value -= 1
                        Exit For
                    End If
                Next

                DGV_Pozycje.Rows.RemoveAt(DGV_Pozycje.SelectedRows.Item(0).Index)

            End If

            DGV_Pozycje.Refresh()
            DGV_Pozycje.ClearSelection()

        End If


    End Sub

    ''' <summary>
    ''' Every scanned row must have status "OK" after trimming, or nothing is generated. For a
    ''' document type above zero, each document line's scanned count must not exceed its quantity;
    ''' e.g. SKAN 5 against Ilosc 4 aborts. A type of exactly 0 skips this quantity check.
    ''' </summary>
    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click

        For Each Row As DataGridViewRow In DGV_Pozycje.Rows
            If Row.Cells("DGV_Pozycje_Status").Value.ToString.Trim <> "OK" Then

                JK_Komunikat(JK_Funkcje_Graficzne._Tlo.Czerwony, JK_Funkcje_Graficzne._Ikona.Stop_, "", "|Znaleziono pozycje, których NIE można zapisać!||Przerywam generowanie dokumentu!", "", JK_Funkcje_Graficzne._Button_Ikona.OK, "", JK_Funkcje_Graficzne._Button_Ikona.Brak, True, -1, DialogResult.OK, -1, "", JK_Funkcje_Graficzne._Button_Ikona.Brak, Nothing)

                Exit Sub

            End If
        Next

        If _TypDokumentu > 0 Then

            For Each Row As DataGridViewRow In DataGridView_DOK_POZ.Rows
                If Row.Cells("DataGridView_DOK_POZ_SKAN").Value > Row.Cells("DataGridView_DOK_POZ_Ilosc").Value Then

                    JK_Komunikat(JK_Funkcje_Graficzne._Tlo.Czerwony, JK_Funkcje_Graficzne._Ikona.Stop_, "", "|Chcesz zrealizować więcej niż jest na dokumencie!||Przerywam generowanie dokumentu!", "", JK_Funkcje_Graficzne._Button_Ikona.OK, "", JK_Funkcje_Graficzne._Button_Ikona.Brak, True, -1, DialogResult.OK, -1, "", JK_Funkcje_Graficzne._Button_Ikona.Brak, Nothing)

                    Exit Sub
                End If

            Next


        End If

        GenerujDokumenty.Generuj_Dokumenty()

        ' Only on success are the scans cleared; the two PerformClick calls reset both filters and
        ' reload the document and product lists.
        If GenerujDokumenty.GenerujDokumenty_BLAD = False Then

            DGV_Pozycje.Rows.Clear()

            Button_Filtruj_DOK_Kasuj.PerformClick()

            Button_Filtruj_TWR_Kasuj.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Clears only the scan input box; rows already in DGV_Pozycje stay.
    ''' </summary>
    Private Sub Button_Wyczysc_Click(sender As Object, e As EventArgs) Handles Button_Wyczysc.Click
        TextBox_SKANUJ.Text = ""
    End Sub
End Class
