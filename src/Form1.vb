Imports JK_Bibliotekax_4

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits Form_Pusta

    ''' <summary>
    ''' Public fields start at their type defaults (0, False, Nothing) until other code assigns
    ''' them.
    ''' </summary>
    Public __czas As Long
    Public demo As Boolean
    ''' <summary>
    ''' This is Nothing until assigned, so reading its rows before that throws.
    ''' </summary>
    Public _Tab_Lokalizacja As DataTable
    Public _Dodatkowe_ID_Atrybutow As String

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

End Class
