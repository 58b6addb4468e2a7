' Builds a list of scanned or picked feature values for a document in DGV_Pozycje, and keeps
' loaded the source lists it depends on. The radio-button handlers set _TypDokumentu to -1, -2,
' 308 or 309. That value decides whether rows take their product from DGV_Towary or from a line
' picked in DataGridView_DOK_POZ, and which list is reloaded. Button_DoDokumentu_Click, also fired
' by Enter in the scan box, splits the input and rejects repeats. It can compare each value with
' values already stored under GenerujDokumenty._Lokalizacja_ID, then adds one row per accepted
' value. Picking another document reloads its lines and empties DGV_Pozycje.
Imports JK_Bibliotekax_4
Imports ADODB

Partial Public Class Form1
  Inherits Form_Pusta


#Region " OPTIMA"

  Private Sub Button_DoDokumentu_Click(sender As Object, e As EventArgs) Handles Button_DoDokumentu.Click
    'DO Dokumentu
    ' Without a selected product or document line the entries have no row to belong to.
    If (_TypDokumentu > 0 And DataGridView_DOK_POZ.SelectedRows.Count = 0) Or (_TypDokumentu < 0 And DGV_Towary.SelectedRows.Count = 0) Then Exit Sub
    ' Dodawanie stays True and the grid stays disabled until the end of this method, also during
    ' the DoEvents calls in the loop below.
    Dodawanie = True
    DGV_Pozycje.Enabled = False

    TS_ProgressBar.Visible = True
    TSL_Status.Visible = True

    Dim T_LCECH As New ArrayList()
    Dim Nr_Wiersza As Integer = 0

    ' Only one separator kind is used, checked in the order CR, LF, space, comma, semicolon. For
    ' example "A,B C" splits on the space into "A,B" and "C". Doubled or trailing separators leave
    ' empty strings in the list.
    If RB_Skanowanie.Checked Then
      Dim TS As String = TextBox_SKANUJ.Text
      If TS.Trim <> "" Then
        Dim TSpl As String() = Nothing
        If InStr(TS, vbCr) > 0 Then
          TSpl = TS.Split(vbCr)
          For Each TW As String In TSpl
            ' CRLF input is split on CR, so the LF left at the start of each piece is removed
            ' here.
            TW = TW.Replace(vbLf, "")
            T_LCECH.Add(TW.Trim)
          Next
        ElseIf InStr(TS, vbLf) > 0 Then
          TSpl = TS.Split(vbLf)
          For Each TW As String In TSpl
            T_LCECH.Add(TW.Trim)
          Next
        ElseIf InStr(TS, " ") > 0 Then
          TSpl = TS.Split(" ")
          For Each TW As String In TSpl
            T_LCECH.Add(TW.Trim)
          Next
        ElseIf InStr(TS, ",") > 0 Then
          TSpl = TS.Split(",")
          For Each TW As String In TSpl
            T_LCECH.Add(TW.Trim)
          Next
        ElseIf InStr(TS, ";") > 0 Then
          TSpl = TS.Split(";")
          For Each TW As String In TSpl
            T_LCECH.Add(TW.Trim)
          Next
        Else
          T_LCECH.Add(TS.Trim)
        End If
      End If
    Else
      'Wybieranie 
      Dim WYB_L As Integer = 0
      ' In pick mode every ticked row (check value -1) is taken and unticked. If none is ticked,
      ' the single selected row is taken instead.
      For Each row As DataGridViewRow In DGV_Cechy.Rows

        If Not IsNothing(row.Cells("DGV_Cechy_check").Value) Then
          If row.Cells("DGV_Cechy_check").Value = -1 Then
            WYB_L += 1
            T_LCECH.Add(row.Cells(_Lokalizacja).Value)
            row.Cells("DGV_Cechy_check").Value = 0
          End If
        End If
      Next
      If WYB_L = 0 Then
        T_LCECH.Add(DGV_Cechy.SelectedRows(0).Cells(_Lokalizacja).Value)
      End If

    End If

    Dim Zapytanie As String = ""

    ' Each of the ten feature slots gives its value only when its definition id equals
    ' _Lokalizacja_ID, else an empty string, and the ten are concatenated. For example, a row
    ' whose slot 3 matches with value X yields X. DISTINCT keeps one copy of each value.
    Zapytanie += "select distinct " 'LOKALIZACJE

    Zapytanie += "case when TsD_Cecha1_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha1_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha2_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha2_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha3_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha3_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha4_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha4_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha5_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha5_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha6_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha6_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha7_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha7_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha8_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha8_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha9_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha9_Wartosc else '' end + "
    Zapytanie += "case when TsD_Cecha10_DeAId = " & GenerujDokumenty._Lokalizacja_ID & "  then TsD_Cecha10_Wartosc else '' end as cecha "

    'czyli - zaciągamy istniejące cechy TSelem ktorych id = _Lokalizacja_ID
    Zapytanie += "FROM CDN.TraSElemDost INNER JOIN CDN.TraElem ON CDN.TraSElemDost.TsD_TrEId = CDN.TraElem.TrE_TrEID "
    ' Keeps only rows where at least one slot carries _Lokalizacja_ID, so rows with no such
    ' feature don't add empty values.
    Zapytanie += "WHERE     "
    Zapytanie += "( "
    Zapytanie += "(TsD_Cecha1_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha2_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha3_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha4_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha5_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha6_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha7_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha8_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha9_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) OR "
    Zapytanie += "(TsD_Cecha10_DeAId = " & GenerujDokumenty._Lokalizacja_ID & " ) "
    Zapytanie += ") "

    Dim T_Cechy_Optima As New ArrayList
    ' When this check is off the list stays empty, so every entry counts as not stored. Types -1
    ' and 309 then show "OK", and types -2 and 308 show the missing status in orange-red.
    If _Czy_Sprawdzac_Cechy_W_Optimie Then
      Dim DT As DataTable = Tabela_WykonajPolecenie_ExecuteReader(Zapytanie, False, 0)
      For Each rw As DataRow In DT.Rows
        T_Cechy_Optima.Add(rw(0))
      Next
    End If

    'tutaj przygotowujemy cechy do zapisania albo wywalenia... 

    Dim L_POZ As Integer = T_LCECH.Count
    Dim L_POZ_Sprawdzone As Integer = 0
    Dim L_POZ_Dodane As Integer = 0
    ' Snapshot of the features already in the grid, upper-cased. It grows below as rows are added,
    ' so the grid check also covers this batch.
    Dim CechyWPozycjach As New ArrayList
    For Each row As DataGridViewRow In DGV_Pozycje.Rows
      CechyWPozycjach.Add(row.Cells("DGV_Pozycje_Cecha").Value.ToString.ToUpper)
    Next

    ' The grid is hidden while rows are added and shown again after the loop.
    DGV_Pozycje.Visible = False


    For Each LC As String In T_LCECH

      ' PROGRESS
      If (L_POZ_Sprawdzone \ 20) = (L_POZ_Sprawdzone / 20) Then
        ' L_POZ is Count, so a batch of 50 shows "(20 z 50)".
        TSL_Status.Text = "(" & L_POZ_Sprawdzone & " z " & L_POZ & ") "
        ' Lets the status label repaint mid-loop. Other queued UI events can also run here.
        Application.DoEvents()
      End If

      Dim Juz_w_Optimie As Boolean = False
      ' This lookup matches case and exact text, unlike the upper-cased grid check below.
      If T_Cechy_Optima.IndexOf(LC) > -1 Then
        Juz_w_Optimie = True
      End If

      Dim PowielP As Boolean = False
      ' L_POZ_Sprawdzone is still the current index here. The first occurrence of a value passes and later
      ' repeats are flagged, e.g. for A, B, A only the entry at index 2 is flagged.
      If Not T_LCECH.IndexOf(LC) = L_POZ_Sprawdzone Then
        If Not T_LCECH.IndexOf(LC) = T_LCECH.LastIndexOf(LC) Then PowielP = True ' Czy Powiela się w Tabeli
      End If
      ' This catches values already in the grid and values added earlier in this batch, in any case.
      If CechyWPozycjach.IndexOf(LC.ToUpper) > -1 Then PowielP = True 'Czy istnieje już w tabeli

      ' Incremented after the duplicate test, also for rejected entries.
      L_POZ_Sprawdzone += 1

      If PowielP Then
        ' The two calls differ only in their second argument, which depends on whether more than 5
        ' warnings are already counted. The code shown is taken from row Nr_Wiersza, the row most
        ' recently added in this batch, or row 0 before any is added.
        If Form_Status_Ostrzezen > 5 Then
          Form_Status_Dodaj_Opis("#P" & DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Kod").Value & " <=> " & LC & " Już skanowano! - Powiela się! - Nie dodam do dokumentu!", True, "", False, False)
        Else
          Form_Status_Dodaj_Opis("#P" & DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Kod").Value & " <=> " & LC & " Już skanowano! - Powiela się! - Nie dodam do dokumentu!", False, "", False, False)
        End If
      Else
        L_POZ_Dodane += 1
        ' Rows.Add(1) appends one empty row and returns its index, which the cell writes below
        ' use.
        Nr_Wiersza = DGV_Pozycje.Rows.Add(1)


        CechyWPozycjach.Add(LC.ToUpper) 'LISTA CECH W POZYCJI - POZYCJE DOKUMENTU - żeby zapobiegnąć powielania cech - kilka razy zeskanowano ta sama cecha np 11111111...


        ' For types -1 and 309 a value already stored is flagged; for types -2 and 308 a value not
        ' yet stored is flagged. Types -1 and -2 copy the product from DGV_Towary. Types 309 and
        ' 308 copy it from the picked document line and also store that line's grid index in
        ' DGV_Pozycje_RowID.
        If _TypDokumentu = -1 Then    'PZ
          If Juz_w_Optimie Then
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Value = "Już w Optimie"
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style.BackColor = Color.OrangeRed
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style.ApplyStyle(DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style)
          Else
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Value = "OK"
          End If
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_ID").Value = DGV_Towary.SelectedRows(0).Cells("DGV_Towary_ID").Value
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Kod").Value = DGV_Towary.SelectedRows(0).Cells("DGV_Towary_Kod").Value
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Nazwa").Value = DGV_Towary.SelectedRows(0).Cells("DGV_Towary_Nazwa").Value
        ElseIf _TypDokumentu = 309 Then  'PZ z dostawca
          'Sprawdzamy czy istnieje pozycja
          If Juz_w_Optimie Then
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Value = "Już w Optimie"
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style.BackColor = Color.OrangeRed
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style.ApplyStyle(DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style)
          Else
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Value = "OK"
          End If
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_RowID").Value = DataGridView_DOK_POZ.SelectedRows(0).Index
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_ID").Value = DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_ID").Value
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Kod").Value = DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_Kod").Value
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Nazwa").Value = DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_Nazwa").Value
        ElseIf _TypDokumentu = -2 Then 'WZ
          If Juz_w_Optimie Then
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Value = "OK"
          Else
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Value = "Brak w Optimie"
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style.BackColor = Color.OrangeRed
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style.ApplyStyle(DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style)
          End If
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_ID").Value = DGV_Towary.SelectedRows(0).Cells("DGV_Towary_ID").Value
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Kod").Value = DGV_Towary.SelectedRows(0).Cells("DGV_Towary_Kod").Value
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Nazwa").Value = DGV_Towary.SelectedRows(0).Cells("DGV_Towary_Nazwa").Value
        ElseIf _TypDokumentu = 308 Then 'ROzchód z dostawca
          'Sprawdzamy czy istnieje pozycja
          If Juz_w_Optimie Then
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Value = "OK"
          Else
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Value = "Brak w Optimie"
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style.BackColor = Color.OrangeRed
            DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style.ApplyStyle(DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_STATUS").Style)
          End If
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_RowID").Value = DataGridView_DOK_POZ.SelectedRows(0).Index
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_ID").Value = DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_ID").Value
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Kod").Value = DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_Kod").Value
          DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Nazwa").Value = DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_Nazwa").Value
        End If

        DGV_Pozycje.Rows(Nr_Wiersza).Cells("DGV_Pozycje_Cecha").Value = LC
      End If

    Next
    DGV_Pozycje.Visible = True


    Button_Zapisz.Enabled = DGV_Pozycje.Rows.Count > 0

    'ZWIĘKSZAMY ILOŚĆ ZESKANOWANYCH
    If DataGridView_DOK_POZ.SelectedRows.Count > 0 Then
      Dim Zeskanowane As Double = 0
      ' An empty cell concatenated with "" gives "", which counts as 0. For example a cell of 3
      ' with 2 rows added becomes 5.
      If DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_SKAN").Value & "" = "" Then Zeskanowane = 0 Else Zeskanowane = DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_SKAN").Value
      ' Adds the entries that became rows, not those rejected as repeats.
      DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_SKAN").Value = Zeskanowane + L_POZ_Dodane
    End If


    DGV_Pozycje.Enabled = True
    Dodawanie = False
    TS_ProgressBar.Visible = False
    TSL_Status.Text = ""

    Button_Kasuj_Pozycje.Enabled = DGV_Pozycje.SelectedRows.Count > 0
    Button_Kasuj_Zaznaczone.Enabled = DGV_Pozycje.SelectedRows.Count > 0
    Button_Kasuj_Pozycje_ALL.Enabled = DGV_Pozycje.Rows.Count > 0
    Button_Zapisz.Enabled = DGV_Pozycje.Rows.Count > 0


    ' When any warning or error has been logged, the status form is brought forward. Its grid is
    ' toggled open if it is hidden.
    If Form_Status_Ostrzezen > 0 Or Form_Status_Bledow > 0 Then
      GenerujDokumenty.Form_Status.Focus()
      GenerujDokumenty.Form_Status.Select()
      If Not GenerujDokumenty.Form_Status.DGV_Status.Visible Then GenerujDokumenty.Form_Status.Button_Ukryj_Pokaz.PerformClick()
    End If

    ' Clears the scan box and refocuses it, ready for the next batch.
    DGV_Pozycje.ClearSelection()
    TextBox_SKANUJ.Text = ""
    TextBox_SKANUJ.Focus()
  End Sub
  Private Sub TextBox_SKANUJ_GotFocus(sender As Object, e As EventArgs) Handles TextBox_SKANUJ.GotFocus
    TextBox_SKANUJ.BackColor = Color.LightGreen
  End Sub
  Private Sub TextBox_SKANUJ_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_SKANUJ.KeyDown
    ' SuppressKeyPress stops the Enter key from reaching the box.
    If e.KeyCode = Keys.Enter Then
      ' Enter runs the same path as clicking the add button, so a scan ending in Enter is added at
      ' once.
      Button_DoDokumentu.PerformClick()
      e.SuppressKeyPress = True
    End If
  End Sub


  Private Sub RB_ROWZ_CheckedChanged(sender As Object, e As EventArgs) Handles RB_ROWZ.CheckedChanged
    ' _load skips these handlers while the form is still being set up.
    If _load Then Exit Sub
    If RB_ROWZ.Checked Then   ' Rozchod  z dostawca
      RB_ROWZ.BackgroundImage = Global.JK_OPT_Cechy.My.Resources.Resources.Czerwony
      SplitContainer_TWR_DOK.Visible = False
      SplitContainer_TWR_DOK.Panel1Collapsed = True
      SplitContainer_TWR_DOK.Panel2Collapsed = False
      TextBox_Filtr_DOK.Text = ""
      TextBox_Filtr_DOK_POZ.Text = ""
      ' _TypDokumentu must be set before Wczytaj_DOK, because that query filters documents by it.
      _TypDokumentu = 308

      Wczytaj_DOK()           'Wczytaj dokumenty do pozycji do filtrowania
      SplitContainer_TWR_DOK.Visible = True
      ' Pick-from-list stays enabled for types 308 and -2 and is disabled for 309 and -1. Scan
      ' mode is forced on in every case.
      TableLayoutPanel_Skanowanie_Wybor.Enabled = True
      RB_Skanowanie.Checked = True
      Button_DoDokumentu.Text = "do" & vbCrLf & "WZ"
      Label_KNT.Text = "!NIEOKREŚLONY!"
      Label_KNT.Tag = 1
      ' Row 0 of TableLayoutPanel2 is collapsed to height 0 for the document-based types 308 and
      ' 309 and set to 55 for -1 and -2.
      TableLayoutPanel2.RowStyles(0).Height = 0
    Else
      RB_ROWZ.BackgroundImage = Global.JK_OPT_Cechy.My.Resources.Resources.Grad_niebieski_Jasny2
    End If
  End Sub
  Private Sub RB_WZ_CheckedChanged(sender As Object, e As EventArgs) Handles RB_WZ.CheckedChanged
    'WZ
    If _load Then Exit Sub
    If RB_WZ.Checked Then   'WZ
      RB_WZ.BackgroundImage = Global.JK_OPT_Cechy.My.Resources.Resources.Czerwony
      SplitContainer_TWR_DOK.Visible = False
      ' Types -2 and -1 show Panel1 with the product list and refresh it through the filter
      ' button; types 308 and 309 show Panel2 with the document lists.
      SplitContainer_TWR_DOK.Panel1Collapsed = False
      SplitContainer_TWR_DOK.Panel2Collapsed = True
      _TypDokumentu = -2
      SplitContainer_TWR_DOK.Visible = True
      TableLayoutPanel_Skanowanie_Wybor.Enabled = True
      RB_Skanowanie.Checked = True
      Button_DoDokumentu.Text = "do" & vbCrLf & "WZ"
      Button_Filtruj_TWR.PerformClick()
      Label_KNT.Text = "!NIEOKREŚLONY!"
      Label_KNT.Tag = 1
      TableLayoutPanel2.RowStyles(0).Height = 55
    Else
      RB_WZ.BackgroundImage = Global.JK_OPT_Cechy.My.Resources.Resources.Grad_niebieski_Jasny2
    End If
  End Sub
  Private Sub RB_ZDPZ_CheckedChanged(sender As Object, e As EventArgs) Handles RB_ZDPZ.CheckedChanged
    If _load Then Exit Sub
    If RB_ZDPZ.Checked Then       'PZ z dostawca
      RB_ZDPZ.BackgroundImage = Global.JK_OPT_Cechy.My.Resources.Resources.Czerwony
      SplitContainer_TWR_DOK.Visible = False
      SplitContainer_TWR_DOK.Panel1Collapsed = True
      SplitContainer_TWR_DOK.Panel2Collapsed = False
      TextBox_Filtr_DOK.Text = ""
      TextBox_Filtr_DOK_POZ.Text = ""
      _TypDokumentu = 309

      Wczytaj_DOK()           'Wczytaj dokumenty do pozycji do filtrowania
      SplitContainer_TWR_DOK.Visible = True
      TableLayoutPanel_Skanowanie_Wybor.Enabled = False
      RB_Skanowanie.Checked = True
      Button_DoDokumentu.Text = "do" & vbCrLf & "PZ"
      Label_KNT.Text = "!NIEOKREŚLONY!"
      Label_KNT.Tag = 1
      TableLayoutPanel2.RowStyles(0).Height = 0
    Else
      RB_ZDPZ.BackgroundImage = Global.JK_OPT_Cechy.My.Resources.Resources.Grad_niebieski_Jasny2
    End If
  End Sub
  Private Sub RB_PZ_CheckedChanged(sender As Object, e As EventArgs) Handles RB_PZ.CheckedChanged
    'PZ
    If _load Then Exit Sub
    If RB_PZ.Checked Then       'PZ
      RB_PZ.BackgroundImage = Global.JK_OPT_Cechy.My.Resources.Resources.Czerwony
      SplitContainer_TWR_DOK.Visible = False
      SplitContainer_TWR_DOK.Panel1Collapsed = False
      SplitContainer_TWR_DOK.Panel2Collapsed = True
      _TypDokumentu = -1
      SplitContainer_TWR_DOK.Visible = True
      TableLayoutPanel_Skanowanie_Wybor.Enabled = False
      RB_Skanowanie.Checked = True
      Button_DoDokumentu.Text = "do" & vbCrLf & "PZ"
      Button_Filtruj_TWR.PerformClick()
      Label_KNT.Text = "!NIEOKREŚLONY!"
      Label_KNT.Tag = 1
      TableLayoutPanel2.RowStyles(0).Height = 55
    Else
      RB_PZ.BackgroundImage = Global.JK_OPT_Cechy.My.Resources.Resources.Grad_niebieski_Jasny2
    End If
  End Sub

#End Region

#Region "TABELAS"

  'Dane DOK-VA


  Private Sub Wczytaj_DOK()           'Wczytuje dokumenty do pozycji
    DataGridView_DOK.AutoGenerateColumns = False
    ' Lists documents of the current _TypDokumentu with TrN_Bufor = 0 and TrN_ZwroconoCalaIlosc
    ' below 3. Realizacja maps that value to '' for 1, 'C' for 2 and 'Z' otherwise. Podmiot is the
    ' joined Knt_Kod.
    DataGridView_DOK.DataSource = Tabela_Select("*, CASE TrN_ZwroconoCalaIlosc WHEN 1 THEN '' WHEN 2 THEN 'C' ELSE 'Z' END AS Realizacja, CDN.Kontrahenci.Knt_Kod AS Podmiot", "CDN.TraNag INNER JOIN CDN.Kontrahenci ON CDN.TraNag.TrN_PodID = CDN.Kontrahenci.Knt_KntId", "TrN_Bufor=0 and TrN_ZwroconoCalaIlosc < 3 and Trn_TypDokumentu = " & _TypDokumentu, "", False, 0)
    ' The filter works on the loaded table's DefaultView, with single quotes doubled. Empty filter
    ' text gives LIKE '%%', which shows every row with a non-null number or Podmiot.
    DataGridView_DOK.DataSource.DefaultView.RowFilter = "Trn_NumerPelny LIKE '%" & TextBox_Filtr_DOK.Text.Trim.Replace("'", "''") & "%' OR Podmiot LIKE '%" & TextBox_Filtr_DOK.Text.Trim.Replace("'", "''") & "%'"
  End Sub
  Private Sub Wczytaj_DOK_POZ()           'Wczytuje pozycje z dokumentu
    DataGridView_DOK_POZ.AutoGenerateColumns = False
    If DataGridView_DOK.SelectedCells.Count > 0 Then
      ' Both subqueries sum TrS_Ilosc over rows that meet either condition group, since AND binds
      ' tighter than OR. Pozostaje is that sum and Zrealizowano is tre_iloscjm minus it; for
      ' example 10 and 4 give Zrealizowano 6. With no matching rows SUM is NULL, so both columns
      ' are NULL.
      DataGridView_DOK_POZ.DataSource = Tabela_Select("*,(tre_iloscjm -  (SELECT SUM(TrS_Ilosc) AS Pozostaje  FROM CDN.TraSElem WHERE     (TrS_TrEId = Tre_TrEId) AND (TrS_TrEIdWydania <> 0) AND (TrS_ZwrId <> 0) OR (TrS_TrEId = Tre_TrEId) AND (TrS_TrEIdWydania = 0) AND (TrS_ZwrId IS NULL))  ) as Zrealizowano, (SELECT SUM(TrS_Ilosc) AS Pozostaje  FROM CDN.TraSElem WHERE     (TrS_TrEId = Tre_TrEId) AND (TrS_TrEIdWydania <> 0) AND (TrS_ZwrId <> 0) OR (TrS_TrEId = Tre_TrEId) AND (TrS_TrEIdWydania = 0) AND (TrS_ZwrId IS NULL)) as Pozostaje", "CDN.TraElem", "Tre_TrnID = " & DataGridView_DOK.SelectedRows(0).Cells("DataGridView_DOK_ID").Value, "", False, 0)
      DataGridView_DOK_POZ.DataSource.DefaultView.RowFilter = "TrE_TwrKod LIKE '%" & TextBox_Filtr_DOK_POZ.Text.Trim.Replace("'", "''") & "%' OR TrE_TwrNazwa LIKE '%" & TextBox_Filtr_DOK_POZ.Text.Trim.Replace("'", "''") & "%'"
    Else
      ' With no document selected the line grid is emptied rather than left showing the previous
      ' document.
      DataGridView_DOK_POZ.DataSource = Nothing
    End If
  End Sub


#End Region

  Private Sub Button_Filtruj_DOK_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_DOK.Click
    Wczytaj_DOK()
    Wczytaj_DOK_POZ()
    ' The feature list is reloaded only in list mode, the only mode that reads it.
    If RB_LISTA_CECH.Checked Then Wczytaj_Cechy()
  End Sub
  Private Sub DataGridView_DOK_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView_DOK.SelectionChanged
    Wczytaj_DOK_POZ()
    ' Scanned rows are dropped on document change, because for types 308 and 309 their RowID and
    ' ID refer to the previous document's lines.
    DGV_Pozycje.Rows.Clear()
  End Sub
  Private Sub Button_Filtruj_DOK_Kasuj_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_DOK_Kasuj.Click
    TextBox_Filtr_DOK.Text = ""
    TextBox_Filtr_DOK_POZ.Text = ""
    ' Both lists are reloaded after clearing, since the line list depends on the document now
    ' selected.
    Wczytaj_DOK()
    Wczytaj_DOK_POZ()
    If RB_LISTA_CECH.Checked Then Wczytaj_Cechy()
  End Sub

  Private Sub Button_Filtruj_DOK_POZ_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_DOK_POZ.Click
    Wczytaj_DOK_POZ()
    If RB_LISTA_CECH.Checked Then Wczytaj_Cechy()
  End Sub
  Private Sub Button_Filtruj_DOK_POZ_Kasuj_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_DOK_POZ_Kasuj.Click
    TextBox_Filtr_DOK_POZ.Text = ""
    Wczytaj_DOK_POZ()
    If RB_LISTA_CECH.Checked Then Wczytaj_Cechy()
  End Sub


End Class
