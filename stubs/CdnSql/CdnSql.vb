' Stand-in for SQL Server's ADO.NET client: an ADO.NET provider that hands the program's T-SQL to
' the stand-in PostgreSQL database through Npgsql, rewriting what PostgreSQL does not take:
' TOP(n), [quoted] names, ISNULL, "select ID= n" and inline table-valued functions. App.config
' registers it under DbProviderFactories as "CdnSql".
Imports System.Text.RegularExpressions
Imports Npgsql

Public NotInheritable Class CdnSqlFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New CdnSqlFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New CdnSqlConnection
    End Function

End Class

Public NotInheritable Class CdnSqlConnection
    Inherits DbConnection

    Friend ReadOnly Wewnetrzne As New NpgsqlConnection

    Public Overrides Property ConnectionString As String
        Get
            Return Wewnetrzne.ConnectionString
        End Get
        Set(value As String)
            Wewnetrzne.ConnectionString = value
        End Set
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return Wewnetrzne.Database
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Wewnetrzne.DataSource
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return Wewnetrzne.ServerVersion
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Wewnetrzne.State
        End Get
    End Property

    Public Overrides Sub ChangeDatabase(databaseName As String)
        Wewnetrzne.ChangeDatabase(databaseName)
    End Sub

    Public Overrides Sub Close()
        Wewnetrzne.Close()
    End Sub

    Public Overrides Sub Open()
        Wewnetrzne.Open()
    End Sub

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return Wewnetrzne.BeginTransaction(isolationLevel)
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New CdnSqlCommand With {.Connection = Me}
    End Function

End Class

Public NotInheritable Class CdnSqlCommand
    Inherits DbCommand

    Private ReadOnly Wewnetrzne As New NpgsqlCommand
    Private Polaczenie As CdnSqlConnection

    Public Overrides Property CommandText As String

    Public Overrides Property CommandTimeout As Integer
        Get
            Return Wewnetrzne.CommandTimeout
        End Get
        Set(value As Integer)
            Wewnetrzne.CommandTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' CommandType is kept but never read, so the text always runs as a statement, whereas
    ''' SqlCommand calls the stored procedure of that name when it is StoredProcedure.
    ''' </summary>
    Public Overrides Property CommandType As CommandType

    Public Overrides Property DesignTimeVisible As Boolean

    Public Overrides Property UpdatedRowSource As UpdateRowSource

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return Polaczenie
        End Get
        Set(value As DbConnection)
            ' Setting Nothing throws here, since the inner Npgsql connection is read from it,
            ' whereas SqlCommand accepts Nothing.
            Polaczenie = value
            Wewnetrzne.Connection = Polaczenie.Wewnetrzne
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return Wewnetrzne.Parameters
        End Get
    End Property

    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return Wewnetrzne.Transaction
        End Get
        Set(value As DbTransaction)
            Wewnetrzne.Transaction = value
        End Set
    End Property

    Public Overrides Sub Cancel()
        Wewnetrzne.Cancel()
    End Sub

    ''' <summary>
    ''' Does nothing in this stub, while SqlCommand.Prepare prepares the statement on the server.
    ''' </summary>
    Public Overrides Sub Prepare()
    End Sub

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return Wewnetrzne.CreateParameter
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Wewnetrzne.CommandText = Tsql.Na_PostgreSQL(CommandText)
        Return Wewnetrzne.ExecuteReader(behavior)
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Wewnetrzne.CommandText = Tsql.Na_PostgreSQL(CommandText)
        Return Wewnetrzne.ExecuteNonQuery
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Wewnetrzne.CommandText = Tsql.Na_PostgreSQL(CommandText)
        Return Wewnetrzne.ExecuteScalar
    End Function

End Class

''' <summary>
''' Rewrites a T-SQL statement for PostgreSQL. String literals are left as they are; "+" between
''' strings is an operator that the stand-in database defines.
''' </summary>
Public Module Tsql

    Private ReadOnly Funkcja As New Regex("^\s*CREATE\s+(?:OR\s+ALTER\s+)?FUNCTION\s+(\S+?)\s*\((.*?)\)\s*RETURNS\s+TABLE\s+AS\s+RETURN\s*\((.*)\)\s*$",
                                          RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    ''' <summary>
    ''' TOP is rewritten only right after the statement's first SELECT, into a LIMIT added at its
    ''' end; a TOP elsewhere reaches PostgreSQL unchanged, whereas SQL Server takes it in any
    ''' SELECT.
    ''' </summary>
    Private ReadOnly Top As New Regex("^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s*\(?\s*(\d+)\s*\)?", RegexOptions.IgnoreCase)
    ''' <summary>
    ''' Alias = expression is rewritten only where it is the whole select list, with no comma, while
    ''' SQL Server takes it anywhere in a select list.
    ''' </summary>
    Private ReadOnly Alias_Przed As New Regex("^(\s*SELECT\s+)(\w+)\s*=\s*([^,]+)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

    Public Function Na_PostgreSQL(Polecenie As String) As String
        Dim f As Match = Funkcja.Match(Polecenie)
        If f.Success Then Return Funkcja_Tabelaryczna(Nazwy(f.Groups(1).Value), f.Groups(2).Value, Na_PostgreSQL(f.Groups(3).Value))
        Dim wynik As String = Nazwy(Polecenie)
        wynik = Regex.Replace(wynik, "\bISNULL\s*\(", "COALESCE(", RegexOptions.IgnoreCase)
        wynik = Alias_Przed.Replace(wynik, "$1$3 AS $2")
        Dim t As Match = Top.Match(wynik)
        If t.Success Then wynik = Top.Replace(wynik, "$1") & " LIMIT " & t.Groups(2).Value
        Return wynik
    End Function

    ''' <summary>
    ''' Outside string literals: [name] loses its brackets where it is a plain name (case-blind, as on
    ''' SQL Server), any other is quoted; LIKE is case-blind, as in SQL Server's usual collation.
    ''' </summary>
    Private Function Nazwy(Polecenie As String) As String
        Dim czesci As String() = Polecenie.Split("'"c)
        For i As Integer = 0 To czesci.Length - 1 Step 2
            czesci(i) = Regex.Replace(czesci(i), "\[([^\]]*)\]",
                                      Function(m) If(Regex.IsMatch(m.Groups(1).Value, "^[A-Za-z_][A-Za-z0-9_]*$"), m.Groups(1).Value, """" & m.Groups(1).Value & """"))
            czesci(i) = Regex.Replace(czesci(i), "\bLIKE\b", "ILIKE", RegexOptions.IgnoreCase)
        Next
        Return String.Join("'", czesci)
    End Function

    ''' <summary>
    ''' An inline table-valued function: a view over its SELECT (with NULL for the parameters) gives
    ''' PostgreSQL its columns, and a SQL function returns rows of that view.
    ''' </summary>
    Private Function Funkcja_Tabelaryczna(Nazwa As String, Parametry As String, Zapytanie As String) As String
        Dim widok As String = Zapytanie
        Dim cialo As String = Zapytanie
        Dim typy As New List(Of String)
        Dim lista As String() = Parametry.Split(","c)
        For i As Integer = 0 To lista.Length - 1
            Dim p As Match = Regex.Match(lista(i).Trim, "^(@\w+)\s+(.+)$")
            typy.Add(p.Groups(2).Value)
            Dim nazwa_p As New Regex(Regex.Escape(p.Groups(1).Value) & "\b", RegexOptions.IgnoreCase)
            widok = nazwa_p.Replace(widok, "CAST(NULL AS " & p.Groups(2).Value & ")")
            cialo = nazwa_p.Replace(cialo, "$$" & (i + 1))
        Next
        Return "CREATE OR REPLACE VIEW " & Nazwa & "__kolumny AS " & widok & ";" &
               "CREATE OR REPLACE FUNCTION " & Nazwa & "(" & String.Join(", ", typy) & ") RETURNS SETOF " & Nazwa & "__kolumny AS $f$ " &
               cialo & " $f$ LANGUAGE sql STABLE"
    End Function

End Module
