Imports System.Configuration
Imports System.Data.Common

''' <summary>
''' The program's connection to the ERP's database: the connection string "Optima" of the program's
''' App.config, opened through the ADO.NET provider that it names.
''' </summary>
Public Module Module_JK_Tabele

    Public _Wspolpraca_Z_Optima As Boolean = False
    Public JK_Polaczenie As DbConnection

    ''' <summary>
    ''' Opens the connection and sets the form's Tag to True, or shows why it failed and sets False.
    ''' </summary>
    Public Sub Ustal_Connection(Forma As Form, Czy_Komunikat As Boolean, Moduly As String, Czy_Otworz As Boolean)
        Try
            Dim ustawienia As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("Optima")
            JK_Polaczenie = DbProviderFactories.GetFactory(ustawienia.ProviderName).CreateConnection
            JK_Polaczenie.ConnectionString = ustawienia.ConnectionString
            JK_Polaczenie.Open()
            Forma.Tag = True
        Catch ex As Exception
            JK_Komunikat(_Tlo.Czerwony, _Ikona.Stop_, "", "|Brak połączenia z bazą danych!||" & ex.Message, JedenPrzycisk:=True)
            Forma.Tag = False
        End Try
    End Sub

    ''' <summary>
    ''' SELECT Kolumny FROM Zrodlo, with WHERE and ORDER BY only where they are given.
    ''' </summary>
    Public Function Tabela_Select(Kolumny As String, Zrodlo As String, Warunek As String, Sortowanie As String,
                                  Optional Czy_Komunikat As Boolean = False, Optional Limit_Czasu As Integer = 0) As DataTable
        Return Tabela_WykonajPolecenie_ExecuteReader("SELECT " & Kolumny & " FROM " & Zrodlo &
                                                     If(Warunek.Trim <> "", " WHERE " & Warunek, "") &
                                                     If(Sortowanie.Trim <> "", " ORDER BY " & Sortowanie, ""), Czy_Komunikat, Limit_Czasu)
    End Function

    ''' <summary>
    ''' The rows of any statement; a failing statement is shown to the user and gives no rows.
    ''' </summary>
    Public Function Tabela_WykonajPolecenie_ExecuteReader(Polecenie As String, Optional Czy_Komunikat As Boolean = False,
                                                          Optional Limit_Czasu As Integer = 0) As DataTable
        Dim tabela As New DataTable
        Try
            Using cmd As DbCommand = JK_Polaczenie.CreateCommand
                cmd.CommandText = Polecenie
                Using r As DbDataReader = cmd.ExecuteReader
                    tabela.Load(r)
                End Using
            End Using
        Catch ex As Exception
            JK_Komunikat(_Tlo.Czerwony, _Ikona.Stop_, "", "|Błąd polecenia SQL!||" & ex.Message, JedenPrzycisk:=True)
        End Try
        Return tabela
    End Function

End Module
