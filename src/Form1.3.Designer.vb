Partial Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    Friend WithEvents DataGridView_DOK_POZ As DataGridView
    Public WithEvents Button_Kasuj_Pozycje_ALL As Button
    Friend WithEvents TableLayoutPanel_Skanowanie_Wybor As TableLayoutPanel
    Friend WithEvents RB_Skanowanie As RadioButton
    Friend WithEvents RB_LISTA_CECH As RadioButton
    Friend WithEvents SplitContainer_Skanuj_Wybieraj As SplitContainer
    Friend WithEvents DGV_Cechy As DataGridView
    Friend WithEvents DGV_Cechy_ID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Cechy_check As DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Cechy_Cecha1 As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Cechy_Cecha2 As DataGridViewTextBoxColumn
    Friend WithEvents Label3 As Label
    Public WithEvents Button_Filtruj_Cechy As Button
    Friend WithEvents TextBox_Filtr_Cechy As TextBox
    Public WithEvents Button_Filtruj_Cechy_Kasuj As Button
    Friend WithEvents DGV_Towary_ID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Towary_Kod As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Towary_Nazwa As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Towary_EAN As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Towary_Dostepne As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Public WithEvents Button_KNT As Button
    Friend WithEvents Label_KNT As Label
    Friend WithEvents DGV_Pozycje_ID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_RowID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Check As DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Pozycje_STATUS As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Kod As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Nazwa As DataGridViewTextBoxColumn
    Friend WithEvents DGV_Pozycje_Cecha As DataGridViewTextBoxColumn
    Public WithEvents Button_Kasuj_Zaznaczone As Button
    Friend WithEvents DataGridView_DOK_POZ_ID As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_TwrID As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_KOD As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_Nazwa As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_IloscDok As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_Ilosc_Zrealizowano As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_Ilosc As DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_POZ_SKAN As DataGridViewTextBoxColumn
End Class
