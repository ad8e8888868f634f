<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fr_Kriter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.L_RAPOR = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.a_sira = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.a_adi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.a_tur = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.a_kos = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.a_deg1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.a_deg2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.B_Ekle = New DevExpress.XtraEditors.SimpleButton()
        Me.B_Sil = New DevExpress.XtraEditors.SimpleButton()
        Me.B_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.B_Cik = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.L_RAPOR)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 34)
        Me.Panel1.TabIndex = 0
        '
        'L_RAPOR
        '
        Me.L_RAPOR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.L_RAPOR.ForeColor = System.Drawing.Color.DarkBlue
        Me.L_RAPOR.Location = New System.Drawing.Point(6, 6)
        Me.L_RAPOR.Name = "L_RAPOR"
        Me.L_RAPOR.Size = New System.Drawing.Size(770, 22)
        Me.L_RAPOR.TabIndex = 0
        Me.L_RAPOR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AutoGenerateColumns = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.a_sira, Me.a_adi, Me.a_tur, Me.a_kos, Me.a_deg1, Me.a_deg2})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 34)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(784, 286)
        Me.DGV1.TabIndex = 1
        '
        'a_sira
        '
        Me.a_sira.DataPropertyName = "a_sira"
        Me.a_sira.HeaderText = "Sıra"
        Me.a_sira.Name = "a_sira"
        Me.a_sira.Width = 45
        '
        'a_adi
        '
        Me.a_adi.DataPropertyName = "a_adi"
        Me.a_adi.HeaderText = "Kriter Başlığı"
        Me.a_adi.MaxInputLength = 100
        Me.a_adi.Name = "a_adi"
        Me.a_adi.Width = 200
        '
        'a_tur
        '
        Me.a_tur.DataPropertyName = "a_tur"
        Me.a_tur.HeaderText = "Tür"
        Me.a_tur.Items.AddRange(New Object() {"Metin", "Sayı", "Tarih"})
        Me.a_tur.Name = "a_tur"
        Me.a_tur.Width = 80
        '
        'a_kos
        '
        Me.a_kos.DataPropertyName = "a_kos"
        Me.a_kos.HeaderText = "Koşul"
        Me.a_kos.Items.AddRange(New Object() {"Ayni", "Benzer"})
        Me.a_kos.Name = "a_kos"
        Me.a_kos.Width = 80
        '
        'a_deg1
        '
        Me.a_deg1.DataPropertyName = "a_deg1"
        Me.a_deg1.HeaderText = "Değer 1"
        Me.a_deg1.MaxInputLength = 100
        Me.a_deg1.Name = "a_deg1"
        Me.a_deg1.Width = 170
        '
        'a_deg2
        '
        Me.a_deg2.DataPropertyName = "a_deg2"
        Me.a_deg2.HeaderText = "Değer 2"
        Me.a_deg2.MaxInputLength = 100
        Me.a_deg2.Name = "a_deg2"
        Me.a_deg2.Width = 170
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.B_Ekle)
        Me.Panel2.Controls.Add(Me.B_Sil)
        Me.Panel2.Controls.Add(Me.B_Kaydet)
        Me.Panel2.Controls.Add(Me.B_Cik)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 320)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(784, 42)
        Me.Panel2.TabIndex = 2
        '
        'B_Ekle
        '
        Me.B_Ekle.Location = New System.Drawing.Point(6, 5)
        Me.B_Ekle.Name = "B_Ekle"
        Me.B_Ekle.Size = New System.Drawing.Size(90, 32)
        Me.B_Ekle.TabIndex = 0
        Me.B_Ekle.Text = "&Ekle"
        '
        'B_Sil
        '
        Me.B_Sil.Location = New System.Drawing.Point(102, 5)
        Me.B_Sil.Name = "B_Sil"
        Me.B_Sil.Size = New System.Drawing.Size(90, 32)
        Me.B_Sil.TabIndex = 0
        Me.B_Sil.Text = "&Sil"
        '
        'B_Kaydet
        '
        Me.B_Kaydet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Kaydet.Location = New System.Drawing.Point(592, 5)
        Me.B_Kaydet.Name = "B_Kaydet"
        Me.B_Kaydet.Size = New System.Drawing.Size(90, 32)
        Me.B_Kaydet.TabIndex = 1
        Me.B_Kaydet.Text = "&Kaydet"
        '
        'B_Cik
        '
        Me.B_Cik.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Cik.Location = New System.Drawing.Point(688, 5)
        Me.B_Cik.Name = "B_Cik"
        Me.B_Cik.Size = New System.Drawing.Size(90, 32)
        Me.B_Cik.TabIndex = 2
        Me.B_Cik.Text = "&Çıkış"
        '
        'Fr_Kriter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 362)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Fr_Kriter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rapor Kriterleri"
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents L_RAPOR As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents a_sira As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents a_adi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents a_tur As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents a_kos As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents a_deg1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents a_deg2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents B_Ekle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Sil As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Cik As DevExpress.XtraEditors.SimpleButton
End Class
