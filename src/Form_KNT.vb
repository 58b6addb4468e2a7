' Shows a pick list of counterparties from cdn.kontrahenci and hands the chosen one's ID and name
' back through two public fields. Loading the form, filtering or clearing the filter all refill
' the grid through Wczytaj_KNT. OK or a double-click copies the selected row into the fields and
' closes the dialog with DialogResult.OK.
Imports JK_Bibliotekax_4.Module_JK_Tabele

Public Class Form_KNT
    ''' <summary>
    ''' If OK runs with no selected row, the caller reads these defaults.
    ''' </summary>
    Public _KNT_ID As Integer = 1
    Public _KNT_Nazwa As String = "!NIEOKREŚLONY!"
    Private Sub Form_KNT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SS_Dolny.Visible = False
        Wczytaj_KNT()
    End Sub
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        ' The result is set before the selection check, so OK always reports success, even with
        ' default values.
        Me.DialogResult = DialogResult.OK
        If DGV_KNT.SelectedRows.Count > 0 Then
            _KNT_ID = DGV_KNT.SelectedRows(0).Cells("DGV_KNT_KntID").Value
            _KNT_Nazwa = DGV_KNT.SelectedRows(0).Cells("DGV_KNT_Nazwa").Value
        End If
        Me.Close()
    End Sub
    Private Sub Button_Filtruj_KNT_Kasuj_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_KNT_Kasuj.Click
        TextBox_KNT.Text = ""
        Wczytaj_KNT()
    End Sub
    Private Sub Button_Filtruj_KNT_Click(sender As Object, e As EventArgs) Handles Button_Filtruj_KNT.Click
        Wczytaj_KNT()
    End Sub
    Private Sub Wczytaj_KNT()
        DGV_KNT.AutoGenerateColumns = False
        ' With an empty filter only the first 50 rows are requested. Any filter text lifts that
        ' limit.
        Dim TOP As String = " top(50) "
        Dim WhereK As String = ""
        If TextBox_KNT.Text.Trim <> "" Then
            TOP = ""
            ' Quotes are doubled so input like O'Neil stays inside the SQL literal. The text
            ' matches anywhere in the code, the joined name or the city.
            WhereK = " (knt_kod like '%" & TextBox_KNT.Text.Trim.Replace("'", "''") & "%') or " &
                     " (knt_nazwa1 + ' ' + knt_nazwa2 + ' ' + knt_nazwa3 like '%" & TextBox_KNT.Text.Trim.Replace("'", "''") & "%') or " &
                     " (knt_miasto like '%" & TextBox_KNT.Text.Trim.Replace("'", "''") & "%') "
        End If
        DGV_KNT.DataSource = Tabela_Select(
            TOP & " knt_kntid, knt_kod, knt_nazwa1 + ' ' + knt_nazwa2 + ' ' + knt_nazwa3 as Knt_Nazwa1, Knt_Miasto", "cdn.kontrahenci",
            WhereK,
            "Knt_Kod",
            False,
            0
                                           )
    End Sub
    Private Sub DGV_KNT_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_KNT.CellContentClick
    End Sub


    Private Sub DGV_KNT_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_KNT.CellDoubleClick
        ' Upewnij się, że kliknięto wiersz
        If e.RowIndex > -1 Then
            ' Row index -1 is the header, so header double-clicks are ignored.
            Button_OK.PerformClick()
        End If
    End Sub

    Private Sub DGV_KNT_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_KNT.SelectionChanged
        ' OK is enabled only while a row is selected.
        Button_OK.Enabled = DGV_KNT.SelectedRows.Count > 0
    End Sub

End Class
