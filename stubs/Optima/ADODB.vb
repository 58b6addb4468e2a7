' Stand-in for ADODB, which is not to be had here: a connection to the stand-in database that the
' ERP's session holds, and a recordset that runs a statement on it.
Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Class Connection

        Friend Polaczenie As DbConnection

        ''' <summary>
        ''' Runs the statement with its values as the parameters @p0, @p1, ... and gives its rows.
        ''' </summary>
        Friend Function Wykonaj(Polecenie As String, ParamArray Wartosci As Object()) As DataTable
            Using cmd As DbCommand = Polaczenie.CreateCommand
                cmd.CommandText = Polecenie
                For i As Integer = 0 To Wartosci.Length - 1
                    Dim p As DbParameter = cmd.CreateParameter
                    p.ParameterName = "@p" & i
                    p.Value = Wartosci(i)
                    cmd.Parameters.Add(p)
                Next
                Dim tabela As New DataTable
                Using r As DbDataReader = cmd.ExecuteReader
                    tabela.Load(r)
                End Using
                Return tabela
            End Using
        End Function

    End Class

    Public Class Recordset

        Friend Wiersze As DataTable

        Public Sub Open(Zrodlo As String, Polaczenie As Connection, Kursor As CursorTypeEnum, Blokada As LockTypeEnum, Opcje As Integer)
            Wiersze = Polaczenie.Wykonaj(Zrodlo)
        End Sub

    End Class

End Namespace
