' Stand-in for the ERP's COM login (CDNBase), which is not to be had here: the company is the name
' of a connection string in the program's App.config, and each session holds its own connection to
' that stand-in database. Save writes the session's documents there.
Imports System.Configuration

Namespace CDNBase

    Public Class Login

        Private ReadOnly Firma As ConnectionStringSettings
        Private ReadOnly Sesje As New List(Of Sesja)

        Public Sub New(Operator_ As String, Haslo As String, Firma As String, Moduly As String)
            If String.IsNullOrEmpty(Operator_) Then Throw New Exception("Nie podano operatora.")
            Me.Firma = ConfigurationManager.ConnectionStrings(Firma)
            If Me.Firma Is Nothing Then Throw New Exception("Nie ma firmy " & Firma & ".")
            CreateSession()
        End Sub

        Public Function CreateSession() As Sesja
            Dim s As New Sesja
            s.Connection.Polaczenie = DbProviderFactories.GetFactory(Firma.ProviderName).CreateConnection
            s.Connection.Polaczenie.ConnectionString = Firma.ConnectionString
            s.Connection.Polaczenie.Open()
            Sesje.Add(s)
            Return s
        End Function

        Public Sub Wyloguj()
            For Each s As Sesja In Sesje
                s.Connection.Polaczenie.Close()
            Next
            Sesje.Clear()
        End Sub

    End Class

    Public Class Sesja

        Public ReadOnly Connection As New ADODB.Connection
        Friend ReadOnly Dokumenty As New List(Of CDNHlmn.DokumentHaMag)

        Public Function CreateObject(Nazwa As String) As Object
            Select Case Nazwa
                Case "CDN.SerwisHaMag"
                    Return New CDNHlmn.SerwisHaMag(Me)
                Case "CDN.DokumentyHaMag"
                    Return New CDNHlmn.DokumentyHaMag(Me)
                Case "CDN.Kontrahenci"
                    Return New CDNHlmn.Kontrahenci(Me)
                Case "ADODB.Recordset"
                    Return New ADODB.Recordset
            End Select
            Throw New ArgumentException("Nieznany obiekt " & Nazwa)
        End Function

        ''' <summary>
        ''' Writes every document of the session, in one transaction.
        ''' </summary>
        Public Sub Save()
            Connection.Wykonaj("BEGIN")
            Try
                For Each d As CDNHlmn.DokumentHaMag In Dokumenty
                    d.Zapisz()
                Next
                Connection.Wykonaj("COMMIT")
            Catch
                Connection.Wykonaj("ROLLBACK")
                Throw
            End Try
            Dokumenty.Clear()
        End Sub

    End Class

End Namespace
