''' <summary>
''' The base of the program's windows: the options menu and the status strips at the top and the
''' bottom, with the status label and the progress bar on the bottom one.
''' </summary>
Public Class Form_Pusta
    Inherits Form

    Public WithEvents _Form_Opcje As New MenuStrip
    Public SS_Gorny As New StatusStrip
    Public SS_Dolny As New StatusStrip
    Public TSL_Status As New ToolStripStatusLabel
    Public TS_ProgressBar As New ToolStripProgressBar

    Public Sub New()
        _Form_Opcje.Items.Add("Opcje", Nothing, AddressOf Pokaz_Opcje)
        SS_Gorny.Dock = DockStyle.Top
        SS_Dolny.Items.AddRange(New ToolStripItem() {TSL_Status, TS_ProgressBar})
        TS_ProgressBar.Visible = False
        TS_ProgressBar.Style = ProgressBarStyle.Marquee
        Controls.AddRange(New Control() {SS_Dolny, SS_Gorny, _Form_Opcje})
        MainMenuStrip = _Form_Opcje
    End Sub

    ''' <summary>
    ''' The options window: every parameter registered with MyApp_Par_Dodatkowe.AddNew, with its
    ''' stored value in a text box or in a list of its values. OK stores what the user changed.
    ''' </summary>
    Private Sub Pokaz_Opcje(sender As Object, e As EventArgs)
        Dim f As New Form With {.Text = "Opcje", .Name = "Form_Opcje", .StartPosition = FormStartPosition.CenterParent,
                                .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False}
        Dim pola As New List(Of Control)
        Dim y As Integer = 10
        For Each p As JK_Struktury.MyApp_Par_Dodatkowe_Class.Par_Dodatkowy In JK_Module1.MyApp_Par_Dodatkowe.Parametry
            f.Controls.Add(New Label With {.Text = p.Nazwa, .Location = New Point(10, y + 3), .Size = New Size(460, 20)})
            Dim pole As Control
            If p.Typ = JK_Struktury.MyApp_Par_Dodatkowe_Class.Par_Dodatkowy.MyApp_Par_Dodatkowe_Enum_Typ_Elementow.ComboBox Then
                Dim cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                cb.Items.AddRange(p.Wartosci)
                pole = cb
            Else
                pole = New TextBox
            End If
            pole.Name = p.Nazwa
            pole.Text = JK_Rejestry.Rejestr_Odczytaj(p.Nazwa, p.Domyslna).ToString
            pole.Location = New Point(480, y)
            pole.Width = 200
            f.Controls.Add(pole)
            pola.Add(pole)
            y += 28
        Next
        Dim ok As New Button With {.Text = "OK", .Name = "Button_OK", .DialogResult = DialogResult.OK, .Location = New Point(520, y + 10)}
        Dim anuluj As New Button With {.Text = "Anuluj", .DialogResult = DialogResult.Cancel, .Location = New Point(605, y + 10)}
        f.Controls.AddRange(New Control() {ok, anuluj})
        f.AcceptButton = ok
        f.CancelButton = anuluj
        f.ClientSize = New Size(700, y + 45)
        If f.ShowDialog(Me) = DialogResult.OK Then
            For Each pole As Control In pola
                JK_Rejestry.Rejestr_Zapisz(pole.Name, pole.Text, False)
            Next
        End If
        f.Dispose()
    End Sub

End Class
