Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports JK_OPT_Cechy

''' <summary>
''' The tests drive the program on one UI thread of their own, where its main window is VB's default
''' instance of Form1, as when the program runs.
''' </summary>
Public Module Pomoc

    Private Kontrolka As Control
    Private Watek As Thread

    ''' <summary>
    ''' Runs the step on the UI thread; what it throws is thrown here.
    ''' </summary>
    Public Sub UI(Krok As Action)
        If Kontrolka Is Nothing Then
            Dim gotowe As New ManualResetEvent(False)
            Watek = New Thread(Sub()
                                    Kontrolka = New Control
                                    Kontrolka.CreateControl()
                                    gotowe.Set()
                                    Application.Run()
                               End Sub) With {.IsBackground = True}
            Watek.SetApartmentState(ApartmentState.STA)
            Watek.Start()
            gotowe.WaitOne()
        End If
        Dim blad As ExceptionDispatchInfo = Nothing
        Kontrolka.Invoke(Sub()
                             Try
                                 Krok()
                             Catch ex As Exception
                                 blad = ExceptionDispatchInfo.Capture(ex)
                             End Try
                         End Sub)
        If blad IsNot Nothing Then blad.Throw()
    End Sub

    ''' <summary>
    ''' Closes every window and ends the UI thread once the tests are done.
    ''' </summary>
    Public Sub Koniec()
        If Kontrolka Is Nothing Then Exit Sub
        UI(Sub()
               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                   f.Dispose()
               Next
               Kontrolka.Dispose()
               Application.ExitThread()
           End Sub)
        Watek.Join()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>
    ''' The main window, shown once and put back in the given mode.
    ''' </summary>
    Public Function Okno(Tryb As String) As Form1
        Dim f As Form1 = JK_OPT_Cechy.My.MyProject.Forms.Form1
        If Not f.Visible Then f.Show()
        f._Czy_Sprawdzac_Cechy_W_Optimie = False
        f.RB_Skanowanie.Checked = True
        Dim rb As RadioButton = f.Controls.Find(Tryb, True)(0)
        rb.Checked = False
        rb.Checked = True
        f.DGV_Pozycje.Rows.Clear()
        Return f
    End Function

    ''' <summary>
    ''' The texts of the messages that were answered, last one last.
    ''' </summary>
    Public Komunikaty As New List(Of String)

    ''' <summary>
    ''' Answers the next window with the name (JK_Komunikat: the program's message) once it opens.
    ''' </summary>
    Public Sub Gdy_Otwarte(Nazwa As String, Akcja As Action(Of Form))
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Name = Nazwa AndAlso f.Visible Then
                                       t.Stop()
                                       Akcja(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Public Sub Odpowiedz(Przycisk As Integer)
        Gdy_Otwarte("JK_Komunikat", Sub(f)
                                        Komunikaty.Add(f.Controls("PoleTekstowe").Text)
                                        CType(f.Controls("Przycisk" & Przycisk), Button).PerformClick()
                                    End Sub)
    End Sub

    ''' <summary>
    ''' Selects the grid's row whose cell in the column holds the value.
    ''' </summary>
    Public Sub Wybierz(Siatka As DataGridView, Kolumna As String, Wartosc As String)
        Siatka.ClearSelection()
        For Each r As DataGridViewRow In Siatka.Rows
            If r.Cells(Kolumna).Value.ToString = Wartosc Then
                Siatka.CurrentCell = r.Cells(Kolumna)
                r.Selected = True
                Exit Sub
            End If
        Next
        Throw New Exception(Wartosc & " nie ma w " & Siatka.Name)
    End Sub

    Public Function Kolumna(Siatka As DataGridView, Nazwa As String) As List(Of String)
        Return (From r As DataGridViewRow In Siatka.Rows Select Wartosc = r.Cells(Nazwa).Value.ToString).ToList
    End Function

    Public Sub Skanuj(f As Form1, Tekst As String)
        f.TextBox_SKANUJ.Text = Tekst
        f.Button_DoDokumentu.PerformClick()
    End Sub

    Public Function Linie_Statusu() As List(Of String)
        Return Kolumna(JK_Bibliotekax_4.Form_Status_Okno.DGV_Status, "Opis")
    End Function

    Public Function Baza(Polecenie As String) As DataTable
        Return JK_Bibliotekax_4.Module_JK_Tabele.Tabela_WykonajPolecenie_ExecuteReader(Polecenie)
    End Function

End Module

<CollectionDefinition("UI")>
Public Class Okno_Programu
    Implements ICollectionFixture(Of Okno_Programu), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Koniec()
    End Sub

End Class
