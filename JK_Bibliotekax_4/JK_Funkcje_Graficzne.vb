Public Module JK_Funkcje_Graficzne

    Public Enum _Tlo
        Niebieskie = 0
        Czerwony = 1
    End Enum

    ''' <summary>
    ''' Any other value (16 is passed for a question) shows the question mark.
    ''' </summary>
    Public Enum _Ikona
        Stop_ = 1
        Informacja = 2
    End Enum

    Public Enum _Button_Ikona
        Brak = 0
        OK = 1
    End Enum

    ''' <summary>
    ''' The program's modal message: the text ("|" breaks a line) on the given background with its
    ''' icon, and up to three buttons (one with neither text nor icon is left out; JedenPrzycisk keeps
    ''' only the first). Returns the number of the button pressed, 1 for the first, 0 when the window
    ''' is closed without one.
    ''' </summary>
    Public Function JK_Komunikat(Tlo As _Tlo, Ikona As _Ikona, Optional Tytul As String = "", Optional PoleTekstowe As String = "",
                                 Optional Przycisk1 As String = "", Optional Przycisk1_Ikona As _Button_Ikona = _Button_Ikona.OK,
                                 Optional Przycisk2 As String = "", Optional Przycisk2_Ikona As _Button_Ikona = _Button_Ikona.Brak,
                                 Optional Modalny As Boolean = True, Optional Czas As Integer = -1,
                                 Optional Wynik As DialogResult = DialogResult.OK, Optional Domyslny As Integer = -1,
                                 Optional Przycisk3 As String = "", Optional Przycisk3_Ikona As _Button_Ikona = _Button_Ikona.Brak,
                                 Optional Wlasciciel As Form = Nothing, Optional JedenPrzycisk As Boolean = False) As Integer
        Dim f As New Form With {.Name = "JK_Komunikat", .Text = Tytul, .StartPosition = FormStartPosition.CenterScreen,
                                .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False,
                                .ClientSize = New Size(460, 200),
                                .BackColor = If(Tlo = _Tlo.Czerwony, Color.MistyRose, Color.AliceBlue)}
        Dim obraz As Icon = If(Ikona = _Ikona.Stop_, SystemIcons.Hand, If(Ikona = _Ikona.Informacja, SystemIcons.Information, SystemIcons.Question))
        f.Controls.Add(New PictureBox With {.Image = obraz.ToBitmap, .Location = New Point(15, 20), .Size = New Size(32, 32)})
        f.Controls.Add(New Label With {.Name = "PoleTekstowe", .Text = PoleTekstowe.Replace("|", vbCrLf), .Location = New Point(60, 15), .Size = New Size(385, 130)})
        Dim teksty As String() = {Przycisk1, Przycisk2, Przycisk3}
        Dim ikony As _Button_Ikona() = {Przycisk1_Ikona, Przycisk2_Ikona, Przycisk3_Ikona}
        Dim wybrany As Integer = 0
        For i As Integer = 0 To If(JedenPrzycisk, 0, 2)
            If teksty(i) = "" And ikony(i) = _Button_Ikona.Brak Then Continue For
            Dim numer As Integer = i + 1
            Dim b As New Button With {.Name = "Przycisk" & numer, .Text = If(teksty(i) = "", "OK", teksty(i)),
                                      .Location = New Point(60 + i * 130, 155), .Size = New Size(120, 30)}
            AddHandler b.Click, Sub()
                                    wybrany = numer
                                    f.Close()
                                End Sub
            f.Controls.Add(b)
        Next
        f.ShowDialog(Wlasciciel)
        f.Dispose()
        Return wybrany
    End Function

End Module
