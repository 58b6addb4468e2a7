' Event handlers for a form that keeps three grids in step: scanned positions (DGV_Pozycje),
' document lines (DataGridView_DOK_POZ), and a delivery/feature list (DGV_Cechy) loaded from the
' database function dbo.JK_Dostepne_Dostawy_Lokalizacja. The sign of _TypDokumentu picks the mode:
' when negative, the item comes from DGV_Towary and scans are not tied to document lines;
' otherwise each scanned row counts against a document line through its SKAN cell. The flags _load
' and Dodawanie switch off selection-driven updates while they are set. Two radio buttons swap the
' scanning panel and the list panel, and the list panel reloads through Wczytaj_Cechy.
Imports JK_Bibliotekax_4

Partial Public Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    Private Sub DGV_Pozycje_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Pozycje.CellClick
        ' Row index -1 is the header row, so header clicks never toggle the check cell.
        If e.RowIndex > -1 Then
            If DGV_Pozycje.Columns(e.ColumnIndex).Name = "DGV_Pozycje_Check" Then DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Check").Value = Not DGV_Pozycje.Rows(e.RowIndex).Cells("DGV_Pozycje_Check").Value
        End If
    End Sub

    Private Sub DGV_Pozycje_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Pozycje.SelectionChanged

        ' While Dodawanie is set the buttons keep their state; otherwise deleting needs a selected
        ' row, and clearing all or saving needs at least one row.
        If Not Dodawanie Then
            Button_Kasuj_Pozycje.Enabled = DGV_Pozycje.SelectedRows.Count > 0
            Button_Kasuj_Zaznaczone.Enabled = DGV_Pozycje.SelectedRows.Count > 0
            Button_Kasuj_Pozycje_ALL.Enabled = DGV_Pozycje.Rows.Count > 0
            Button_Zapisz.Enabled = DGV_Pozycje.Rows.Count > 0
        End If
    End Sub

    Private Sub Button_Kasuj_Pozycje_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Kasuj_Pozycje_ALL.Click

        ' The prompt result must be exactly 1 to go on; any other answer leaves the grid
        ' untouched.
        If JK_Komunikat(1, 16, "", "|" & "Czy skasować wszystkie zeskanowane kody ?", "Tak, skasuj", 0, "NIE, nie kasuj", 0, True, -1, Windows.Forms.DialogResult.OK, -1, "", 0, Nothing) <> 1 Then Exit Sub

        DGV_Pozycje.Rows.Clear()
        DGV_Pozycje.Refresh()
        ' With a non-negative document type the scans are linked to document lines, so every
        ' line's SKAN counter is blanked as well.
        If _TypDokumentu >= 0 Then

            For Each Dok_Row As DataGridViewRow In DataGridView_DOK_POZ.Rows
                Dok_Row.Cells("DataGridView_DOK_POZ_SKAN").Value = ""
            Next

        End If

    End Sub

    Private Sub TextBox_SKANUJ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_SKANUJ.LostFocus
        ' Nothing in these handlers restores the colour, so the box stays orange-red after it has
        ' lost focus once.
        TextBox_SKANUJ.BackColor = Drawing.Color.OrangeRed
    End Sub

    Private Sub DataGridView_DOK_POZ_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView_DOK_POZ.SelectionChanged
        ' Selection events raised while _load is True are ignored.
        If _load = True Then Exit Sub
        ' Unlike the other checks on _TypDokumentu, zero is excluded here, so type 0 never updates
        ' the scan label or the scan box.
        If _TypDokumentu > 0 Then
            If DataGridView_DOK_POZ.SelectedRows.Count > 0 Then
                Label_Skanowanie.Text = "Zeskanuj kod / kody dla towaru: " & DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_KOD").Value
                TextBox_SKANUJ.Enabled = True
                oo()
                ' The delivery list depends on the selected line's item, so it is reloaded only
                ' when the list panel is the active one.
                If RB_LISTA_CECH.Checked Then Wczytaj_Cechy()

            Else
                Label_Skanowanie.Text = "Wybierz pozycję dokumentu!"
                TextBox_SKANUJ.Enabled = False
            End If
        End If
    End Sub

    Private Sub RB_Skanowanie_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Skanowanie.CheckedChanged
        If RB_Skanowanie.Checked Then
            RB_Skanowanie.BackgroundImage = My.Resources.Czerwony
            ' The container is hidden while both collapse flags change and is shown again
            ' afterwards, so the state where both panels are toggled at once is never drawn.
            SplitContainer_Skanuj_Wybieraj.Visible = False
            SplitContainer_Skanuj_Wybieraj.Panel1Collapsed = False
            SplitContainer_Skanuj_Wybieraj.Panel2Collapsed = True

            Button_Wyczysc.Enabled = True
            Button_DoDokumentu.Enabled = True


            SplitContainer_Skanuj_Wybieraj.Visible = True
        Else
            RB_Skanowanie.BackgroundImage = My.Resources.Grad_niebieski_Jasny2
        End If
    End Sub

    Private Sub RB_LISTA_CECH_CheckedChanged(sender As Object, e As EventArgs) Handles RB_LISTA_CECH.CheckedChanged
        If RB_LISTA_CECH.Checked Then
            RB_LISTA_CECH.BackgroundImage = My.Resources.Czerwony
            SplitContainer_Skanuj_Wybieraj.Visible = False
            SplitContainer_Skanuj_Wybieraj.Panel1Collapsed = True
            SplitContainer_Skanuj_Wybieraj.Panel2Collapsed = False
            Button_Wyczysc.Enabled = False
            oo()
            ' Switching to the list panel always refreshes the list for the current item.
            Wczytaj_Cechy()
            SplitContainer_Skanuj_Wybieraj.Visible = True

        Else
            RB_LISTA_CECH.BackgroundImage = My.Resources.Grad_niebieski_Jasny2
        End If
    End Sub

    Private Sub Button_Filtruj_Cechy_Kasuj_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_Cechy_Kasuj.Click
        TextBox_Filtr_Cechy.Text = ""
        Wczytaj_Cechy()
    End Sub

    Private Sub Button_Filtruj_Cechy_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_Cechy.Click
        Wczytaj_Cechy()
    End Sub

    Private Sub Wczytaj_Cechy()
        If DGV_Towary.SelectedRows.Count > 0 Then
            Dim dt As DataTable
            ' The first five columns are renamed for display, and "*" then appends every column of
            ' the function result, including the same fields again under their own names.
            Dim _Src_Select As String = " lokalizacja as [" & _Lokalizacja & "], tsd_numerpelny as [Numer dok.], " &
             " tsd_numerobcy as [Numer obcy], " &
             " tsd_dataope as [z dnia], tsd_iloscdostepna as [Ilość], " &
             " *"

            ' For negative types the item comes from DGV_Towary; otherwise it comes from the
            ' selected document line, and with none the list stays empty.
            If _TypDokumentu < 0 Then 'DOSTAWA 

                ' The function arguments are the item ID, the warehouse ID, a literal 0 and the
                ' location ID. The filter matches Lokalizacja exactly, with single quotes doubled
                ' so the typed text stays inside the SQL literal.
                dt = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select(_Src_Select, "dbo.JK_Dostepne_Dostawy_Lokalizacja(" & DGV_Towary.SelectedRows(0).Cells("DGV_Towary_ID").Value & "," & _ID_Magazynu & ", 0, " & GenerujDokumenty._Lokalizacja_ID & ")",
                                  IIf(TextBox_Filtr_Cechy.Text.Trim <> "", "Lokalizacja = '" & TextBox_Filtr_Cechy.Text.Replace("'", "''") & "'", ""), "", False, 0)
            ElseIf DataGridView_DOK_POZ.SelectedRows.Count > 0 Then 'RW 

                dt = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select(_Src_Select, "dbo.JK_Dostepne_Dostawy_Lokalizacja(" & DataGridView_DOK_POZ.SelectedRows(0).Cells("DataGridView_DOK_POZ_TwrID").Value & "," & _ID_Magazynu & ", 0, " & GenerujDokumenty._Lokalizacja_ID & ")",
                                       IIf(TextBox_Filtr_Cechy.Text.Trim <> "", "Lokalizacja = '" & TextBox_Filtr_Cechy.Text.Replace("'", "''") & "'", ""), "", False, 0)

            End If

            DGV_Cechy.DataSource = dt
            ' The loop increments before use, so it processes columns 3 through ColumnCount-1 and
            ' leaves columns 0 to 2 as they are. For example, with 10 columns _Ostatnia is 9 and
            ' indexes 3 to 9 are handled.
            Dim _i As Integer = 2
            Dim _Ostatnia As Integer = DGV_Cechy.ColumnCount - 1
            Do While _i < _Ostatnia
                _i += 1
                Dim _Ukryj_Kolumne As Boolean = True

                ' A LOKALIZACJA column matches the empty case, so _Ukryj_Kolumne stays True for
                ' it.
                Select Case DGV_Cechy.Columns(_i).DataPropertyName.Trim.ToUpper
                    Case "lokalizacja".ToUpper
                    Case Else

                        For __i As Integer = 0 To DGV_Cechy.Rows.Count - 1
                            ' Appending "" turns an empty cell value into a string, so Trim can be
                            ' called on it.
                            If (DGV_Cechy.Rows(__i).Cells(_i).Value & "").Trim <> "" Then
                                Dim _ColumnName As String = DGV_Cechy.Columns(_i).DataPropertyName.Trim.ToUpper
                                ' A value column such as TSD_CECHA1_WARTOSC takes its header from
                                ' the first row's TSD_CECHA1_KOD cell, even when the non-blank
                                ' value was found in a later row.
                                If InStr(_ColumnName, "Tsd_Cecha".ToUpper) > 0 And InStr(_ColumnName, "_Wartosc".ToUpper) > 0 Then
                                    _ColumnName = _ColumnName.Replace("_Wartosc".ToUpper, "_Kod".ToUpper)
                                    DGV_Cechy.Columns(_i).HeaderText = DGV_Cechy.Rows(0).Cells(_ColumnName).Value
                                End If

                                ' The test runs on the name after the _KOD replacement, and the
                                ' loop stops at the first non-blank value of a column that is to
                                ' be shown.
                                If InStr(_ColumnName, "TSD_") = 0 Then
                                    _Ukryj_Kolumne = False
                                    Exit For
                                End If

                            End If
                        Next

                End Select

                ' A column is shown only if it lacks "TSD_" and holds a non-blank value; a
                ' LOKALIZACJA column is always hidden.
                DGV_Cechy.Columns(_i).Visible = Not _Ukryj_Kolumne

                ' Right alignment is set on every processed column, hidden ones included.
                DGV_Cechy.Columns(_i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Loop
            DGV_Cechy.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

        Else
            ' With no item row selected, the list is unbound and left empty.
            DGV_Cechy.DataSource = Nothing

        End If
        DGV_Cechy.ClearSelection()
    End Sub

    Private Sub DGV_Cechy_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Cechy.CellClick
        ' Only column 1 toggles on click, and only for data rows.
        If e.ColumnIndex = 1 And e.RowIndex >= 0 Then
            DGV_Cechy.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not DGV_Cechy.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        End If
    End Sub

    Private Sub DGV_Cechy_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGV_Cechy.RowsAdded
        ' In scanning mode the button stays enabled; in list mode it needs a selected row. The
        ' same rule is repeated for added rows, removed rows and selection changes.
        Button_DoDokumentu.Enabled = DGV_Cechy.SelectedRows.Count > 0 Or RB_Skanowanie.Checked
    End Sub

    Private Sub DGV_Cechy_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DGV_Cechy.RowsRemoved
        Button_DoDokumentu.Enabled = DGV_Cechy.SelectedRows.Count > 0 Or RB_Skanowanie.Checked
    End Sub

    Private Sub DGV_Cechy_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Cechy.SelectionChanged
        Button_DoDokumentu.Enabled = DGV_Cechy.SelectedRows.Count > 0 Or RB_Skanowanie.Checked
    End Sub

    Private Sub TextBox_Filtr_DOK_POZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_Filtr_DOK_POZ.KeyDown
        ' Pressing Enter in each filter box runs the Click handler of its filter button.
        If e.KeyCode = Keys.Enter Then
            Button_Filtruj_DOK_POZ.PerformClick()
        End If
    End Sub

    Private Sub TextBox_Filtr_DOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_Filtr_DOK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button_Filtruj_DOK.PerformClick()
        End If
    End Sub

    Private Sub TextBox_Filtr_Cechy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_Filtr_Cechy.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button_Filtruj_Cechy.PerformClick()
        End If
    End Sub

    Private Sub Button_KNT_Click(sender As Object, e As EventArgs) Handles Button_KNT.Click
        Dim f As New Form_KNT
        ' On OK the contractor's name is shown and its ID is kept in Tag. Any other result resets
        ' the label to the unspecified text with Tag 1.
        If f.ShowDialog() = DialogResult.OK Then
            Label_KNT.Text = f._KNT_Nazwa
            Label_KNT.Tag = f._KNT_ID
        Else
            Label_KNT.Text = "!NIEOKREŚLONY!"
            Label_KNT.Tag = 1
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        f.Dispose()
    End Sub

    Private Sub Button_Kasuj_Zaznaczone_Click(sender As Object, e As EventArgs) Handles Button_Kasuj_Zaznaczone.Click

        ' With no rows the confirmation prompt is skipped entirely.
        If DGV_Pozycje.Rows.Count <= 0 Then Exit Sub

        If JK_Komunikat(1, 16, "", "|" & "Czy skasować zaznaczone pozycje ?", "Tak, skasuj", 0, "NIE, nie kasuj", 0, True, -1, Windows.Forms.DialogResult.OK, -1, "", 0, Nothing) <> 1 Then Exit Sub

        ' The loop walks backwards so RemoveAt does not shift the rows that are still to be
        ' visited.
        For _i As Integer = DGV_Pozycje.Rows.Count - 1 To 0 Step -1
            ' Compared as a number, a checked cell's True value equals -1, so only ticked rows are
            ' removed.
            If DGV_Pozycje.Rows(_i).Cells("DGV_Pozycje_Check").Value = -1 Then
                If _TypDokumentu < 0 Then
                    DGV_Pozycje.Rows.RemoveAt(_i)
                Else
                    ' kolejno jak dodawane
                    For Each Dok_Row As DataGridViewRow In DataGridView_DOK_POZ.Rows
                        ' The first document line whose ID matches has its SKAN counter lowered by
                        ' one, which keeps the per-line count equal to the scans still listed.
                        If DGV_Pozycje.Rows(_i).Cells("DGV_Pozycje_ID").Value = Dok_Row.Cells("DataGridView_DOK_POZ_ID").Value Then
                            Dok_Row.Cells("DataGridView_DOK_POZ_SKAN").Value -= 1
                            Exit For
                        End If
                    Next
                    DGV_Pozycje.Rows.RemoveAt(_i)

                End If
            End If
        Next

        DGV_Pozycje.Refresh()
        DGV_Pozycje.ClearSelection()
    End Sub

    Private Sub TextBox_SKANUJ_TextChanged(sender As Object, e As EventArgs) Handles TextBox_SKANUJ.TextChanged

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call. The base Dispose sits in
            ' Finally, so it runs even if disposing the components throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
