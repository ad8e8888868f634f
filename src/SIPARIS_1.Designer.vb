<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SIPARIS_1
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_ANOTU = New System.Windows.Forms.Label()
        Me.L_ANOSU = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBA = New System.Windows.Forms.RadioButton()
        Me.RB0 = New System.Windows.Forms.RadioButton()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.RB4 = New System.Windows.Forms.RadioButton()
        Me.M_Combo = New System.Windows.Forms.ComboBox()
        Me.S_Combo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tbtextbox1 = New eyaz.Tbtextbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tbtextbox2 = New eyaz.Tbtextbox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.L_ANOTU)
        Me.Panel1.Controls.Add(Me.L_ANOSU)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.M_Combo)
        Me.Panel1.Controls.Add(Me.S_Combo)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Tbtextbox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Tbtextbox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(877, 228)
        Me.Panel1.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(345, 207)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 179
        Me.Label10.Text = "Adisyon Notu"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 178
        Me.Label3.Text = "Adisyon Nosu"
        '
        'L_ANOTU
        '
        Me.L_ANOTU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_ANOTU.BackColor = System.Drawing.Color.White
        Me.L_ANOTU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_ANOTU.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ANOTU.ForeColor = System.Drawing.Color.Blue
        Me.L_ANOTU.Location = New System.Drawing.Point(437, 197)
        Me.L_ANOTU.Name = "L_ANOTU"
        Me.L_ANOTU.Size = New System.Drawing.Size(431, 27)
        Me.L_ANOTU.TabIndex = 177
        Me.L_ANOTU.Tag = "0"
        Me.L_ANOTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_ANOSU
        '
        Me.L_ANOSU.BackColor = System.Drawing.Color.White
        Me.L_ANOSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_ANOSU.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ANOSU.ForeColor = System.Drawing.Color.Blue
        Me.L_ANOSU.Location = New System.Drawing.Point(93, 197)
        Me.L_ANOSU.Name = "L_ANOSU"
        Me.L_ANOSU.Size = New System.Drawing.Size(233, 27)
        Me.L_ANOSU.TabIndex = 176
        Me.L_ANOSU.Tag = "-1"
        Me.L_ANOSU.Text = "0"
        Me.L_ANOSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(93, 134)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(233, 26)
        Me.TextBox1.TabIndex = 163
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(26, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 162
        Me.Label9.Text = "Cari Adı"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(93, 169)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(196, 20)
        Me.CheckBox1.TabIndex = 161
        Me.CheckBox1.Text = "Siparişi Blok Olarak Seç"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Location = New System.Drawing.Point(342, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 61)
        Me.GroupBox2.TabIndex = 160
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Satış Türü Seçimi"
        '
        'RadioButton1
        '
        Me.RadioButton1.BackColor = System.Drawing.Color.White
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(159, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(197, 24)
        Me.RadioButton1.TabIndex = 12
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "İnternet Paket Adisyon"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.BackColor = System.Drawing.Color.White
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.Color.Black
        Me.RadioButton3.Location = New System.Drawing.Point(6, 23)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(147, 24)
        Me.RadioButton3.TabIndex = 11
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Paket Adisyon"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBA)
        Me.GroupBox1.Controls.Add(Me.RB0)
        Me.GroupBox1.Controls.Add(Me.RB1)
        Me.GroupBox1.Controls.Add(Me.RB2)
        Me.GroupBox1.Controls.Add(Me.RB3)
        Me.GroupBox1.Controls.Add(Me.RB4)
        Me.GroupBox1.Location = New System.Drawing.Point(342, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 123)
        Me.GroupBox1.TabIndex = 159
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Durum Seçimi"
        '
        'RBA
        '
        Me.RBA.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RBA.Checked = True
        Me.RBA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RBA.ForeColor = System.Drawing.Color.White
        Me.RBA.Location = New System.Drawing.Point(6, 18)
        Me.RBA.Name = "RBA"
        Me.RBA.Size = New System.Drawing.Size(162, 29)
        Me.RBA.TabIndex = 13
        Me.RBA.TabStop = True
        Me.RBA.Text = "A-Tümü"
        Me.RBA.UseVisualStyleBackColor = False
        '
        'RB0
        '
        Me.RB0.BackColor = System.Drawing.Color.Red
        Me.RB0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RB0.ForeColor = System.Drawing.Color.White
        Me.RB0.Location = New System.Drawing.Point(6, 53)
        Me.RB0.Name = "RB0"
        Me.RB0.Size = New System.Drawing.Size(162, 29)
        Me.RB0.TabIndex = 8
        Me.RB0.Text = "0-Bekleyen"
        Me.RB0.UseVisualStyleBackColor = False
        '
        'RB1
        '
        Me.RB1.BackColor = System.Drawing.Color.Blue
        Me.RB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RB1.ForeColor = System.Drawing.Color.White
        Me.RB1.Location = New System.Drawing.Point(6, 87)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(162, 29)
        Me.RB1.TabIndex = 9
        Me.RB1.Text = "1-Mutfakta"
        Me.RB1.UseVisualStyleBackColor = False
        '
        'RB2
        '
        Me.RB2.BackColor = System.Drawing.Color.Green
        Me.RB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RB2.ForeColor = System.Drawing.Color.White
        Me.RB2.Location = New System.Drawing.Point(184, 18)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(162, 29)
        Me.RB2.TabIndex = 10
        Me.RB2.Text = "2-Tamamlanan"
        Me.RB2.UseVisualStyleBackColor = False
        '
        'RB3
        '
        Me.RB3.BackColor = System.Drawing.Color.Orange
        Me.RB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RB3.ForeColor = System.Drawing.Color.White
        Me.RB3.Location = New System.Drawing.Point(184, 53)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(162, 29)
        Me.RB3.TabIndex = 11
        Me.RB3.Text = "3-Sevkiyatta"
        Me.RB3.UseVisualStyleBackColor = False
        '
        'RB4
        '
        Me.RB4.BackColor = System.Drawing.Color.Black
        Me.RB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RB4.ForeColor = System.Drawing.Color.White
        Me.RB4.Location = New System.Drawing.Point(184, 87)
        Me.RB4.Name = "RB4"
        Me.RB4.Size = New System.Drawing.Size(162, 29)
        Me.RB4.TabIndex = 12
        Me.RB4.Text = "4-Kapanan"
        Me.RB4.UseVisualStyleBackColor = False
        '
        'M_Combo
        '
        Me.M_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.M_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.M_Combo.Location = New System.Drawing.Point(93, 100)
        Me.M_Combo.Name = "M_Combo"
        Me.M_Combo.Size = New System.Drawing.Size(233, 28)
        Me.M_Combo.TabIndex = 158
        '
        'S_Combo
        '
        Me.S_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.S_Combo.Location = New System.Drawing.Point(93, 69)
        Me.S_Combo.Name = "S_Combo"
        Me.S_Combo.Size = New System.Drawing.Size(233, 28)
        Me.S_Combo.TabIndex = 157
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Mutfak"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Şube"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(750, 10)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(118, 179)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Bul"
        '
        'Tbtextbox1
        '
        Me.Tbtextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Tbtextbox1.BackColor = System.Drawing.Color.White
        Me.Tbtextbox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tbtextbox1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Tbtextbox1.Location = New System.Drawing.Point(93, 16)
        Me.Tbtextbox1.Name = "Tbtextbox1"
        Me.Tbtextbox1.Size = New System.Drawing.Size(233, 23)
        Me.Tbtextbox1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(26, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Bitiş Tarihi"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Başlangıç Tarihi"
        '
        'Tbtextbox2
        '
        Me.Tbtextbox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Tbtextbox2.BackColor = System.Drawing.Color.White
        Me.Tbtextbox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tbtextbox2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Tbtextbox2.Location = New System.Drawing.Point(93, 43)
        Me.Tbtextbox2.Name = "Tbtextbox2"
        Me.Tbtextbox2.Size = New System.Drawing.Size(233, 23)
        Me.Tbtextbox2.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 629)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(877, 36)
        Me.Panel3.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Location = New System.Drawing.Point(0, 1)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(131, 34)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "Siparişi Aç"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(257, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "0"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(137, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Bulunan Kayıt Sayısı"
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseFont = True
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.Location = New System.Drawing.Point(787, 1)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(85, 34)
        Me.Button9.TabIndex = 22
        Me.Button9.Text = "Kapat"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DGV1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 228)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(877, 401)
        Me.Panel2.TabIndex = 3
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(875, 399)
        Me.DGV1.TabIndex = 17
        '
        'SIPARIS_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(877, 665)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Name = "SIPARIS_1"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sipariş Takibi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tbtextbox1 As eyaz.Tbtextbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tbtextbox2 As eyaz.Tbtextbox
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB0 As System.Windows.Forms.RadioButton
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents M_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents S_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RBA As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents L_ANOTU As System.Windows.Forms.Label
    Friend WithEvents L_ANOSU As System.Windows.Forms.Label
End Class
