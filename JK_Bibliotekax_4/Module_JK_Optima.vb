Imports System.Configuration

''' <summary>
''' The login to the ERP, with the operator, password and company of the program's App.config.
''' </summary>
Public Module Module_JK_Optima

    ''' <summary>
    ''' Set only by a login that did not throw; Wylogowanie clears it.
    ''' </summary>
    Public JK_OPT_Login As CDNBase.Login
    Public JK_OPT_Sesja As CDNBase.Sesja

    Public Function JK_CDN_LogowanieAutomatyczne(Moduly As String) As Boolean
        Try
            JK_OPT_Login = New CDNBase.Login(ConfigurationManager.AppSettings("Operator"), ConfigurationManager.AppSettings("Haslo"),
                                             ConfigurationManager.AppSettings("Firma"), Moduly)
            Return True
        Catch ex As Exception
            ' The #C mark makes this a red error line and adds one to the status window's error
            ' count.
            Form_Status_Dodaj_Opis("#CBłąd logowania do Optimy: " & ex.Message)
            Return False
        End Try
    End Function

    Public Sub Wylogowanie()
        ' With no login, Wyloguj is skipped, so a repeated call only clears both fields again.
        If JK_OPT_Login IsNot Nothing Then JK_OPT_Login.Wyloguj()
        JK_OPT_Sesja = Nothing
        JK_OPT_Login = Nothing
    End Sub

End Module
