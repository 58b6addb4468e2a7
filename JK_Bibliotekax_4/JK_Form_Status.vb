''' <summary>
''' The status window: the lines of one batch of work, errors in red, warnings in orange and
''' successes in green. The window created last is the one that Form_Status_Dodaj_Opis writes to.
''' Closing it hides it and starts the next batch with no lines and both counts at zero.
''' </summary>
Public Class JK_Form_Status
    Inherits Form

    Public DGV_Status As New DataGridView
    Public WithEvents Button_Ukryj_Pokaz As New Button

    Public Sub New()
        Text = "Status"
        Name = "JK_Form_Status"
        StartPosition = FormStartPosition.Manual
        ClientSize = New Size(520, 300)
        Button_Ukryj_Pokaz.Text = "Ukryj / pokaż listę"
        Button_Ukryj_Pokaz.Dock = DockStyle.Top
        DGV_Status.Dock = DockStyle.Fill
        DGV_Status.ReadOnly = True
        DGV_Status.AllowUserToAddRows = False
        DGV_Status.RowHeadersVisible = False
        DGV_Status.ColumnHeadersVisible = False
        DGV_Status.Columns.Add("Opis", "Opis")
        DGV_Status.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Controls.Add(DGV_Status)
        Controls.Add(Button_Ukryj_Pokaz)
        Form_Status_Okno = Me
    End Sub

    Private Sub Button_Ukryj_Pokaz_Click(sender As Object, e As EventArgs) Handles Button_Ukryj_Pokaz.Click
        DGV_Status.Visible = Not DGV_Status.Visible
    End Sub

    Private Sub JK_Form_Status_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Zamknij()
    End Sub

    Friend Sub Zamknij()
        Hide()
        DGV_Status.Rows.Clear()
        Form_Status_Bledow = 0
        Form_Status_Ostrzezen = 0
    End Sub

End Class
