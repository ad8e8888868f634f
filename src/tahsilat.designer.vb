Partial Class tahsilat
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents UserControl11 As klavye.UserControl1
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ComboBox16_1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15_1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15_1 = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16_1 = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.UserControl11 = New klavye.UserControl1()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.TNsayi2 = New eyaz.TNsayi()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ComboBox15)
        Me.GroupBox4.Controls.Add(Me.ComboBox15_1)
        Me.GroupBox4.Controls.Add(Me.Label69)
        Me.GroupBox4.Controls.Add(Me.ComboBox16)
        Me.GroupBox4.Controls.Add(Me.ComboBox16_1)
        Me.GroupBox4.Controls.Add(Me.Label70)
        Me.GroupBox4.Controls.Add(Me.TextBox27)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.TextBox25)
        Me.GroupBox4.Controls.Add(Me.Button11)
        Me.GroupBox4.Location = New System.Drawing.Point(113, 0)
        Me.GroupBox4.Size = New System.Drawing.Size(450, 149)
        Me.GroupBox4.Text = "Kalan Tutar İçin Ödeme"
        Me.GroupBox4.Visible = False
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabIndex = 0
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Location = New System.Drawing.Point(10, 22)
        Me.ComboBox15.Size = New System.Drawing.Size(180, 24)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.TabIndex = 1
        '
        'ComboBox15_1
        '
        Me.ComboBox15_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15_1.Location = New System.Drawing.Point(195, 22)
        Me.ComboBox15_1.Size = New System.Drawing.Size(40, 24)
        Me.ComboBox15_1.Visible = False
        Me.ComboBox15_1.Name = "ComboBox15_1"
        Me.ComboBox15_1.TabIndex = 2
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(240, 25)
        Me.Label69.Size = New System.Drawing.Size(50, 20)
        Me.Label69.Text = "Kasa"
        Me.Label69.Name = "Label69"
        Me.Label69.TabIndex = 3
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Location = New System.Drawing.Point(290, 22)
        Me.ComboBox16.Size = New System.Drawing.Size(150, 24)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.TabIndex = 4
        '
        'ComboBox16_1
        '
        Me.ComboBox16_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16_1.Location = New System.Drawing.Point(400, 50)
        Me.ComboBox16_1.Size = New System.Drawing.Size(40, 24)
        Me.ComboBox16_1.Visible = False
        Me.ComboBox16_1.Name = "ComboBox16_1"
        Me.ComboBox16_1.TabIndex = 5
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(10, 55)
        Me.Label70.Size = New System.Drawing.Size(100, 20)
        Me.Label70.Text = "Taksit Sayısı"
        Me.Label70.Visible = False
        Me.Label70.Name = "Label70"
        Me.Label70.TabIndex = 6
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(115, 52)
        Me.TextBox27.Size = New System.Drawing.Size(60, 22)
        Me.TextBox27.Visible = False
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 85)
        Me.Label15.Size = New System.Drawing.Size(100, 20)
        Me.Label15.Text = "Kalan Tutar"
        Me.Label15.Visible = False
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 8
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(115, 82)
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(100, 22)
        Me.TextBox25.Visible = False
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.TabIndex = 9
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(330, 100)
        Me.Button11.Size = New System.Drawing.Size(110, 40)
        Me.Button11.Text = "Tamam"
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 10
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label60)
        Me.GroupBox5.Controls.Add(Me.Label62)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.Label58)
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Controls.Add(Me.Button12)
        Me.GroupBox5.Location = New System.Drawing.Point(447, 0)
        Me.GroupBox5.Size = New System.Drawing.Size(274, 132)
        Me.GroupBox5.Text = "Puan"
        Me.GroupBox5.Visible = False
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabIndex = 11
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(10, 20)
        Me.Label60.Size = New System.Drawing.Size(120, 20)
        Me.Label60.Text = "0"
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 12
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(140, 20)
        Me.Label62.Size = New System.Drawing.Size(125, 20)
        Me.Label62.Text = "Şimdi Kazanılan"
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 13
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(140, 42)
        Me.Label59.Size = New System.Drawing.Size(125, 20)
        Me.Label59.Text = "0"
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 14
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(10, 64)
        Me.Label58.Size = New System.Drawing.Size(120, 20)
        Me.Label58.Text = "0"
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 15
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(140, 64)
        Me.Label57.Size = New System.Drawing.Size(125, 20)
        Me.Label57.Text = "0"
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 16
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(185, 90)
        Me.Button12.Size = New System.Drawing.Size(80, 35)
        Me.Button12.Text = "Kapat"
        Me.Button12.Name = "Button12"
        Me.Button12.TabIndex = 17
        '
        'UserControl11
        '
        Me.UserControl11.Location = New System.Drawing.Point(70, 330)
        Me.UserControl11.Size = New System.Drawing.Size(876, 222)
        Me.UserControl11.Visible = False
        Me.UserControl11.Name = "UserControl11"
        Me.UserControl11.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(10, 8)
        Me.Label5.Size = New System.Drawing.Size(330, 30)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 19
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(345, 8)
        Me.PictureBox3.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabIndex = 20
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(390, 12)
        Me.CheckBox1.Size = New System.Drawing.Size(150, 24)
        Me.CheckBox1.Text = "Adisyon Yazdır"
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 21
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(906, 6)
        Me.Button13.Size = New System.Drawing.Size(100, 34)
        Me.Button13.Text = "Puan"
        Me.Button13.Visible = False
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 22
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.Location = New System.Drawing.Point(10, 45)
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(490, 410)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 23
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(10, 462)
        Me.Button7.Size = New System.Drawing.Size(100, 40)
        Me.Button7.Text = "Tümünü Seç"
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 24
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(115, 462)
        Me.Button8.Size = New System.Drawing.Size(100, 40)
        Me.Button8.Text = "Seçimi Kaldır"
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 25
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(225, 467)
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabIndex = 26
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.Location = New System.Drawing.Point(260, 469)
        Me.TextBox1.Size = New System.Drawing.Size(50, 26)
        Me.TextBox1.Text = "1"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 27
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(315, 467)
        Me.PictureBox1.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabIndex = 28
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Location = New System.Drawing.Point(355, 467)
        Me.Label18.Size = New System.Drawing.Size(145, 30)
        Me.Label18.Text = "0"
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 29
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 507)
        Me.Button1.Size = New System.Drawing.Size(490, 40)
        Me.Button1.Text = "Seçilenleri Ödenecekler Listesine Aktar >>"
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 30
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.BackgroundColor = System.Drawing.Color.White
        Me.DGV2.Location = New System.Drawing.Point(510, 45)
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.Size = New System.Drawing.Size(496, 410)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.TabIndex = 31
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(510, 462)
        Me.Button10.Size = New System.Drawing.Size(100, 40)
        Me.Button10.Text = "Tümünü Seç"
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 32
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(615, 462)
        Me.Button9.Size = New System.Drawing.Size(100, 40)
        Me.Button9.Text = "Seçimi Kaldır"
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(861, 467)
        Me.Label1.Size = New System.Drawing.Size(145, 30)
        Me.Label1.Text = "0"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 34
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(510, 507)
        Me.Button2.Size = New System.Drawing.Size(496, 40)
        Me.Button2.Text = "<< Seçilenleri Geri Al"
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 35
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 560)
        Me.RadioButton1.Size = New System.Drawing.Size(100, 24)
        Me.RadioButton1.Text = "% İskonto"
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 36
        '
        'TNsayi1
        '
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Location = New System.Drawing.Point(115, 560)
        Me.TNsayi1.Size = New System.Drawing.Size(80, 24)
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.TabIndex = 37
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(205, 560)
        Me.RadioButton2.Size = New System.Drawing.Size(110, 24)
        Me.RadioButton2.Text = "Tutar İskonto"
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 38
        '
        'TNsayi2
        '
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        Me.TNsayi2.Location = New System.Drawing.Point(320, 560)
        Me.TNsayi2.Size = New System.Drawing.Size(80, 24)
        Me.TNsayi2.Name = "TNsayi2"
        Me.TNsayi2.TabIndex = 39
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Location = New System.Drawing.Point(405, 557)
        Me.PictureBox4.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabIndex = 40
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(440, 555)
        Me.Button3.Size = New System.Drawing.Size(90, 34)
        Me.Button3.Text = "Uygula"
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 41
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(540, 557)
        Me.Label10.Size = New System.Drawing.Size(140, 30)
        Me.Label10.Text = "0"
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 42
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.ForeColor = System.Drawing.Color.DarkRed
        Me.Label8.Location = New System.Drawing.Point(861, 557)
        Me.Label8.Size = New System.Drawing.Size(145, 30)
        Me.Label8.Text = "0"
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 43
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.ComboBox9.Location = New System.Drawing.Point(10, 600)
        Me.ComboBox9.Size = New System.Drawing.Size(200, 25)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.TabIndex = 44
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(215, 600)
        Me.ComboBox2.Size = New System.Drawing.Size(40, 25)
        Me.ComboBox2.Visible = False
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 45
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(260, 603)
        Me.Label47.Size = New System.Drawing.Size(60, 20)
        Me.Label47.Text = "Kasa"
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 46
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.ComboBox1.Location = New System.Drawing.Point(320, 600)
        Me.ComboBox1.Size = New System.Drawing.Size(200, 25)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 47
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(525, 600)
        Me.ComboBox3.Size = New System.Drawing.Size(40, 25)
        Me.ComboBox3.Visible = False
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 48
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(575, 603)
        Me.Label46.Size = New System.Drawing.Size(140, 20)
        Me.Label46.Text = "Taksit Sayısı"
        Me.Label46.Visible = False
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 49
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(720, 600)
        Me.TextBox23.Size = New System.Drawing.Size(60, 22)
        Me.TextBox23.Visible = False
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.TabIndex = 50
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(790, 603)
        Me.Label48.Size = New System.Drawing.Size(60, 20)
        Me.Label48.Text = "0"
        Me.Label48.Visible = False
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 51
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(10, 640)
        Me.Button4.Size = New System.Drawing.Size(200, 50)
        Me.Button4.Text = "Ödeme Al (Kapalı)"
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 52
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(215, 640)
        Me.Button5.Size = New System.Drawing.Size(200, 50)
        Me.Button5.Text = "Açık Hesap"
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 53
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(856, 640)
        Me.Button6.Size = New System.Drawing.Size(150, 50)
        Me.Button6.Text = "Çıkış"
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 54
        Me.RadioButton1.Checked = True
        '
        'tahsilat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.UserControl11)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.TNsayi1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.TNsayi2)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "tahsilat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tahsilat"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
