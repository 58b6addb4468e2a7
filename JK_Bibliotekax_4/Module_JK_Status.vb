Imports System.IO

Public Module Module_JK_Status

    Public Form_Status_Okno As JK_Form_Status
    Public Form_Status_Bledow As Integer = 0
    Public Form_Status_Ostrzezen As Integer = 0

    ''' <summary>
    ''' Adds a line to the status window and shows it beside the main window. #C starts an error,
    ''' #P a warning and #Z a success: the mark is cut off and the line takes its colour. With
    ''' Bez_Wysuwania the window is not brought forward.
    ''' </summary>
    Public Sub Form_Status_Dodaj_Opis(Opis As String, Optional Bez_Wysuwania As Boolean = False, Optional Klucz As String = "",
                                      Optional Pogrubiony As Boolean = False, Optional Nowa_Partia As Boolean = False)
        If Form_Status_Okno Is Nothing OrElse Form_Status_Okno.IsDisposed Then Form_Status_Okno = New JK_Form_Status
        Dim kolor As Color = Color.Empty
        Select Case Left(Opis, 2)
            Case "#C"
                kolor = Color.Red
                Form_Status_Bledow += 1
            Case "#P"
                kolor = Color.Orange
                Form_Status_Ostrzezen += 1
            Case "#Z"
                kolor = Color.LightGreen
        End Select
        If Not kolor.IsEmpty Then Opis = Opis.Substring(2)
        Dim wiersz As Integer = Form_Status_Okno.DGV_Status.Rows.Add(Opis)
        If Not kolor.IsEmpty Then Form_Status_Okno.DGV_Status.Rows(wiersz).DefaultCellStyle.BackColor = kolor
        If Not Form_Status_Okno.Visible Then
            Dim glowne As Form = If(Application.OpenForms.Count > 0, Application.OpenForms(0), Nothing)
            If glowne IsNot Nothing AndAlso glowne IsNot Form_Status_Okno Then
                Form_Status_Okno.Location = New Point(Math.Max(0, glowne.Right - Form_Status_Okno.Width - 20), glowne.Top + 60)
            End If
            Form_Status_Okno.Show()
        End If
        If Not Bez_Wysuwania Then Form_Status_Okno.BringToFront()
    End Sub

    Public Sub Form_Status_Zamknij_Okno()
        If Form_Status_Okno IsNot Nothing Then Form_Status_Okno.Zamknij()
    End Sub

    ''' <summary>
    ''' Appends a dated line to the program's log file beside the program.
    ''' </summary>
    Public Sub LOG_Zapisz_do_LOGu(Opis As String)
        File.AppendAllText(Path.Combine(Application.StartupPath, Application.ProductName & ".log"),
                           Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & Opis & Environment.NewLine)
    End Sub

End Module
