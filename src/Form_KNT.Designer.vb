<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_KNT
    Inherits JK_Bibliotekax_4.Form_Pusta

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_KNT))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button_Filtruj_KNT = New System.Windows.Forms.Button()
        Me.TextBox_KNT = New System.Windows.Forms.TextBox()
        Me.Button_Filtruj_KNT_Kasuj = New System.Windows.Forms.Button()
        Me.DGV_KNT = New System.Windows.Forms.DataGridView()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.DGV_KNT_KntID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_KNT_KOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_KNT_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_KNT_Miasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV_KNT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(44, 44)
        '
        'Button_Filtruj_KNT
        '
        Me.Button_Filtruj_KNT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_KNT.BackgroundImage = CType(resources.GetObject("Button_Filtruj_KNT.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_KNT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_KNT.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_KNT.Image = Global.JK_OPT_Cechy.My.Resources.Resources.FILTRUJ
        Me.Button_Filtruj_KNT.Location = New System.Drawing.Point(766, 551)
        Me.Button_Filtruj_KNT.Name = "Button_Filtruj_KNT"
        Me.Button_Filtruj_KNT.Size = New System.Drawing.Size(42, 42)
        Me.Button_Filtruj_KNT.TabIndex = 108
        Me.Button_Filtruj_KNT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_KNT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_KNT.UseVisualStyleBackColor = True
        '
        'TextBox_KNT
        '
        Me.TextBox_KNT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_KNT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_KNT.Location = New System.Drawing.Point(12, 564)
        Me.TextBox_KNT.Name = "TextBox_KNT"
        Me.TextBox_KNT.Size = New System.Drawing.Size(748, 20)
        Me.TextBox_KNT.TabIndex = 107
        '
        'Button_Filtruj_KNT_Kasuj
        '
        Me.Button_Filtruj_KNT_Kasuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj_KNT_Kasuj.BackgroundImage = CType(resources.GetObject("Button_Filtruj_KNT_Kasuj.BackgroundImage"), System.Drawing.Image)
        Me.Button_Filtruj_KNT_Kasuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj_KNT_Kasuj.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_Filtruj_KNT_Kasuj.Image = Global.JK_OPT_Cechy.My.Resources.Resources.FILTR_SKASUJ
        Me.Button_Filtruj_KNT_Kasuj.Location = New System.Drawing.Point(814, 551)
        Me.Button_Filtruj_KNT_Kasuj.Name = "Button_Filtruj_KNT_Kasuj"
        Me.Button_Filtruj_KNT_Kasuj.Size = New System.Drawing.Size(42, 42)
        Me.Button_Filtruj_KNT_Kasuj.TabIndex = 106
        Me.Button_Filtruj_KNT_Kasuj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Filtruj_KNT_Kasuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj_KNT_Kasuj.UseVisualStyleBackColor = True
        '
        'DGV_KNT
        '
        Me.DGV_KNT.AllowUserToAddRows = False
        Me.DGV_KNT.AllowUserToDeleteRows = False
        Me.DGV_KNT.AllowUserToResizeColumns = False
        Me.DGV_KNT.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightYellow
        Me.DGV_KNT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_KNT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_KNT.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGV_KNT.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV_KNT.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_KNT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_KNT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_KNT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_KNT_KntID, Me.DGV_KNT_KOD, Me.DGV_KNT_Nazwa, Me.DGV_KNT_Miasto})
        Me.DGV_KNT.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_KNT.Location = New System.Drawing.Point(12, 12)
        Me.DGV_KNT.MultiSelect = False
        Me.DGV_KNT.Name = "DGV_KNT"
        Me.DGV_KNT.RowHeadersVisible = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_KNT.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_KNT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_KNT.Size = New System.Drawing.Size(944, 533)
        Me.DGV_KNT.TabIndex = 105
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.BackgroundImage = CType(resources.GetObject("Button_OK.BackgroundImage"), System.Drawing.Image)
        Me.Button_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_OK.Enabled = False
        Me.Button_OK.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button_OK.Image = Global.JK_OPT_Cechy.My.Resources.Resources.OK
        Me.Button_OK.Location = New System.Drawing.Point(914, 551)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(42, 42)
        Me.Button_OK.TabIndex = 109
        Me.Button_OK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_OK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'DGV_KNT_KntID
        '
        Me.DGV_KNT_KntID.DataPropertyName = "Knt_KntID"
        Me.DGV_KNT_KntID.HeaderText = "KntID"
        Me.DGV_KNT_KntID.Name = "DGV_KNT_KntID"
        Me.DGV_KNT_KntID.Visible = False
        Me.DGV_KNT_KntID.Width = 40
        '
        'DGV_KNT_KOD
        '
        Me.DGV_KNT_KOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_KNT_KOD.DataPropertyName = "Knt_Kod"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_KNT_KOD.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_KNT_KOD.HeaderText = "Kod"
        Me.DGV_KNT_KOD.Name = "DGV_KNT_KOD"
        Me.DGV_KNT_KOD.Width = 51
        '
        'DGV_KNT_Nazwa
        '
        Me.DGV_KNT_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_KNT_Nazwa.DataPropertyName = "Knt_Nazwa1"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_KNT_Nazwa.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_KNT_Nazwa.HeaderText = "Nazwa"
        Me.DGV_KNT_Nazwa.Name = "DGV_KNT_Nazwa"
        '
        'DGV_KNT_Miasto
        '
        Me.DGV_KNT_Miasto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_KNT_Miasto.DataPropertyName = "Knt_Miasto"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_KNT_Miasto.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_KNT_Miasto.HeaderText = "Miejscowość"
        Me.DGV_KNT_Miasto.Name = "DGV_KNT_Miasto"
        Me.DGV_KNT_Miasto.Width = 93
        '
        'Form_KNT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(968, 605)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Filtruj_KNT)
        Me.Controls.Add(Me.TextBox_KNT)
        Me.Controls.Add(Me.Button_Filtruj_KNT_Kasuj)
        Me.Controls.Add(Me.DGV_KNT)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_KNT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kontrahenci"
        Me.Controls.SetChildIndex(Me.DGV_KNT, 0)
        Me.Controls.SetChildIndex(Me.Button_Filtruj_KNT_Kasuj, 0)
        Me.Controls.SetChildIndex(Me.TextBox_KNT, 0)
        Me.Controls.SetChildIndex(Me.Button_Filtruj_KNT, 0)
        Me.Controls.SetChildIndex(Me.Button_OK, 0)
        CType(Me.DGV_KNT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Button_Filtruj_KNT As Button
    Friend WithEvents TextBox_KNT As TextBox
    Public WithEvents Button_Filtruj_KNT_Kasuj As Button
    Friend WithEvents DGV_KNT As DataGridView
    Public WithEvents Button_OK As Button
    Friend WithEvents DGV_KNT_KntID As DataGridViewTextBoxColumn
    Friend WithEvents DGV_KNT_KOD As DataGridViewTextBoxColumn
    Friend WithEvents DGV_KNT_Nazwa As DataGridViewTextBoxColumn
    Friend WithEvents DGV_KNT_Miasto As DataGridViewTextBoxColumn
End Class
