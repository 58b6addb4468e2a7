''' <summary>
''' Holds the single shared list of extra parameters that the options window reads.
''' </summary>
Public Module JK_Module1

    Public MyApp_Par_Dodatkowe As New JK_Struktury.MyApp_Par_Dodatkowe_Class

End Module
