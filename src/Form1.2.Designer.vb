Partial Class Form1
    Inherits JK_Bibliotekax_4.Form_Pusta

    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents DGV_Towary As System.Windows.Forms.DataGridView

    Friend WithEvents SplitContainer_Srodkowy As System.Windows.Forms.SplitContainer
    Public WithEvents Button_Filtruj_TWR_Kasuj As System.Windows.Forms.Button
    Friend WithEvents TextBox_Filtr_TWR As System.Windows.Forms.TextBox
    Public WithEvents Button_Filtruj_TWR As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DGV_Dostawy_KOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Dostawy_Nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TreeView_Grupy As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer_Grupy_Towary As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer_Skan_Pozycje As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_SKANUJ As System.Windows.Forms.TextBox
    Friend WithEvents Label_Skanowanie As System.Windows.Forms.Label
    Friend WithEvents DGV_Pozycje As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RB_ROWZ As System.Windows.Forms.RadioButton
    Friend WithEvents RB_PZ As System.Windows.Forms.RadioButton
    Friend WithEvents RB_WZ As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ZDPZ As System.Windows.Forms.RadioButton
    Public WithEvents Button_Zapisz As System.Windows.Forms.Button
    Friend WithEvents SplitContainer_TWR_DOK As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView_DOK As System.Windows.Forms.DataGridView
    Public WithEvents Button_Wyczysc As System.Windows.Forms.Button
    Public WithEvents Button_DoDokumentu As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Button_Filtruj_DOK As System.Windows.Forms.Button
    Friend WithEvents TextBox_Filtr_DOK As System.Windows.Forms.TextBox
    Public WithEvents Button_Filtruj_DOK_Kasuj As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Button_Kasuj_Pozycje As System.Windows.Forms.Button
    Friend WithEvents DataGridView_DOK_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_Realizacja As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_Numer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_Podmiot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_DOK_Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer_DOK_POZ As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Public WithEvents Button_Filtruj_DOK_POZ As System.Windows.Forms.Button
    Friend WithEvents TextBox_Filtr_DOK_POZ As System.Windows.Forms.TextBox
    Public WithEvents Button_Filtruj_DOK_POZ_Kasuj As System.Windows.Forms.Button
    Friend WithEvents Label2 As Label
End Class
