Public Module Module_JK_Licencja

    ''' <summary>
    ''' This build holds no licence, so it always runs as the demo.
    ''' </summary>
    Public ReadOnly Property _Czy_Wersja_Demo As Boolean
        Get
            Return True
        End Get
    End Property

End Module
