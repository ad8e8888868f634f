<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sube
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sube))
        Me.B_Cik = New DevExpress.XtraEditors.SimpleButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DGV1 = New eyaz.XGrid
        Me.B_Bul = New DevExpress.XtraEditors.SimpleButton
        Me.V_SQL = New System.Windows.Forms.TextBox
        Me.LKAYSAY = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.T_HBUL = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.B_incele = New DevExpress.XtraEditors.SimpleButton
        Me.B_Sil = New DevExpress.XtraEditors.SimpleButton
        Me.B_Duzelt = New DevExpress.XtraEditors.SimpleButton
        Me.B_Ekle = New DevExpress.XtraEditors.SimpleButton
        Me.B_Sec = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Tmetin3 = New eyaz.Tmetin
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.K_ID = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.L_KKON = New System.Windows.Forms.Label
        Me.B_Kaydet = New DevExpress.XtraEditors.SimpleButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.B_Cik2 = New DevExpress.XtraEditors.SimpleButton
        Me.Tmetin2 = New eyaz.Tmetin
        Me.Tmetin1 = New eyaz.Tmetin
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Cik
        '
        Me.B_Cik.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Cik.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Cik.Appearance.Options.UseForeColor = True
        Me.B_Cik.Location = New System.Drawing.Point(812, 472)
        Me.B_Cik.LookAndFeel.SkinName = "Lilian"
        Me.B_Cik.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Cik.Name = "B_Cik"
        Me.B_Cik.Size = New System.Drawing.Size(75, 36)
        Me.B_Cik.TabIndex = 10
        Me.B_Cik.Text = "&Cıkış"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(898, 537)
        Me.TabControl1.TabIndex = 101
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.DGV1)
        Me.TabPage1.Controls.Add(Me.B_Cik)
        Me.TabPage1.Controls.Add(Me.B_Bul)
        Me.TabPage1.Controls.Add(Me.V_SQL)
        Me.TabPage1.Controls.Add(Me.LKAYSAY)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.T_HBUL)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.B_incele)
        Me.TabPage1.Controls.Add(Me.B_Sil)
        Me.TabPage1.Controls.Add(Me.B_Duzelt)
        Me.TabPage1.Controls.Add(Me.B_Ekle)
        Me.TabPage1.Controls.Add(Me.B_Sec)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(890, 511)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Liste"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Location = New System.Drawing.Point(8, 54)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(876, 412)
        Me.DGV1.TabIndex = 65
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = -2147483648
        Me.DGV1.X_Secili_Sutun = ""
        '
        'B_Bul
        '
        Me.B_Bul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Bul.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Bul.Appearance.Options.UseForeColor = True
        Me.B_Bul.Location = New System.Drawing.Point(812, 6)
        Me.B_Bul.LookAndFeel.SkinName = "Lilian"
        Me.B_Bul.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Bul.Name = "B_Bul"
        Me.B_Bul.Size = New System.Drawing.Size(75, 42)
        Me.B_Bul.TabIndex = 4
        Me.B_Bul.Text = "&Bul"
        '
        'V_SQL
        '
        Me.V_SQL.Location = New System.Drawing.Point(603, 5)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.Size = New System.Drawing.Size(36, 20)
        Me.V_SQL.TabIndex = 64
        Me.V_SQL.Visible = False
        '
        'LKAYSAY
        '
        Me.LKAYSAY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LKAYSAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LKAYSAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LKAYSAY.ForeColor = System.Drawing.Color.Black
        Me.LKAYSAY.Location = New System.Drawing.Point(751, 479)
        Me.LKAYSAY.Name = "LKAYSAY"
        Me.LKAYSAY.Size = New System.Drawing.Size(51, 24)
        Me.LKAYSAY.TabIndex = 62
        Me.LKAYSAY.Text = "0"
        Me.LKAYSAY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.Location = New System.Drawing.Point(678, 480)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(67, 23)
        Me.Label21.TabIndex = 61
        Me.Label21.Text = "Kayıt Sayısı"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'T_HBUL
        '
        Me.T_HBUL.Location = New System.Drawing.Point(514, 28)
        Me.T_HBUL.MaxLength = 100
        Me.T_HBUL.Name = "T_HBUL"
        Me.T_HBUL.Size = New System.Drawing.Size(126, 20)
        Me.T_HBUL.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.White
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label24.Location = New System.Drawing.Point(514, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(125, 17)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "Hızlı Bul  [KOD]"
        '
        'B_incele
        '
        Me.B_incele.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_incele.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_incele.Appearance.Options.UseForeColor = True
        Me.B_incele.Location = New System.Drawing.Point(254, 473)
        Me.B_incele.LookAndFeel.SkinName = "Lilian"
        Me.B_incele.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_incele.Name = "B_incele"
        Me.B_incele.Size = New System.Drawing.Size(75, 36)
        Me.B_incele.TabIndex = 8
        Me.B_incele.Text = "&İncele"
        '
        'B_Sil
        '
        Me.B_Sil.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Sil.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Sil.Appearance.Options.UseForeColor = True
        Me.B_Sil.Location = New System.Drawing.Point(359, 473)
        Me.B_Sil.LookAndFeel.SkinName = "Lilian"
        Me.B_Sil.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Sil.Name = "B_Sil"
        Me.B_Sil.Size = New System.Drawing.Size(75, 36)
        Me.B_Sil.TabIndex = 9
        Me.B_Sil.Text = "Sil"
        '
        'B_Duzelt
        '
        Me.B_Duzelt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Duzelt.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Duzelt.Appearance.Options.UseForeColor = True
        Me.B_Duzelt.Location = New System.Drawing.Point(173, 473)
        Me.B_Duzelt.LookAndFeel.SkinName = "Lilian"
        Me.B_Duzelt.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Duzelt.Name = "B_Duzelt"
        Me.B_Duzelt.Size = New System.Drawing.Size(75, 36)
        Me.B_Duzelt.TabIndex = 7
        Me.B_Duzelt.Text = "&Düzelt"
        '
        'B_Ekle
        '
        Me.B_Ekle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Ekle.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Ekle.Appearance.Options.UseForeColor = True
        Me.B_Ekle.Location = New System.Drawing.Point(92, 473)
        Me.B_Ekle.LookAndFeel.SkinName = "Lilian"
        Me.B_Ekle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Ekle.Name = "B_Ekle"
        Me.B_Ekle.Size = New System.Drawing.Size(75, 36)
        Me.B_Ekle.TabIndex = 6
        Me.B_Ekle.Text = "&Ekle"
        '
        'B_Sec
        '
        Me.B_Sec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Sec.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Sec.Appearance.Options.UseForeColor = True
        Me.B_Sec.Location = New System.Drawing.Point(11, 473)
        Me.B_Sec.LookAndFeel.SkinName = "Lilian"
        Me.B_Sec.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Sec.Name = "B_Sec"
        Me.B_Sec.Size = New System.Drawing.Size(75, 36)
        Me.B_Sec.TabIndex = 5
        Me.B_Sec.Text = "&Seç"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(356, 28)
        Me.TextBox1.MaxLength = 100
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(152, 20)
        Me.TextBox1.TabIndex = 1
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(207, 27)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(137, 21)
        Me.ComboBox2.TabIndex = 3
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(11, 27)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(185, 21)
        Me.ComboBox1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(356, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Aranacak İfadeyi Belirtin"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(207, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Arama Koşulu"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Arama Yapılacak Alanı Seçin"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.SimpleButton1)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.ListBox3)
        Me.TabPage2.Controls.Add(Me.ListBox4)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Tmetin3)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.ListBox2)
        Me.TabPage2.Controls.Add(Me.ListBox1)
        Me.TabPage2.Controls.Add(Me.K_ID)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.L_KKON)
        Me.TabPage2.Controls.Add(Me.B_Kaydet)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.B_Cik2)
        Me.TabPage2.Controls.Add(Me.Tmetin2)
        Me.TabPage2.Controls.Add(Me.Tmetin1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(890, 511)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Location = New System.Drawing.Point(654, 322)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(31, 21)
        Me.Button5.TabIndex = 47
        Me.Button5.Text = "<<"
        '
        'Button6
        '
        Me.Button6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Location = New System.Drawing.Point(654, 304)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(31, 21)
        Me.Button6.TabIndex = 46
        Me.Button6.Text = "<"
        '
        'Button7
        '
        Me.Button7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Location = New System.Drawing.Point(654, 265)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(31, 21)
        Me.Button7.TabIndex = 45
        Me.Button7.Text = ">>"
        '
        'Button8
        '
        Me.Button8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Location = New System.Drawing.Point(654, 247)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(31, 21)
        Me.Button8.TabIndex = 44
        Me.Button8.Text = ">"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.Location = New System.Drawing.Point(685, 197)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(197, 17)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Şubeye Ait Depolar"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.Location = New System.Drawing.Point(457, 197)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(190, 17)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Tüm Depolar Listesi"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox3
        '
        Me.ListBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(458, 217)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(194, 199)
        Me.ListBox3.TabIndex = 41
        '
        'ListBox4
        '
        Me.ListBox4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(687, 217)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(187, 199)
        Me.ListBox4.TabIndex = 40
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.Location = New System.Drawing.Point(245, 166)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(517, 17)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Yazıcı Komut Dosyası Örnek : YAZ.BAT   @192.168.2.73:9100"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.Location = New System.Drawing.Point(94, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(153, 17)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Adisyon Yazıcı Komut Dosyası"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tmetin3
        '
        Me.Tmetin3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tmetin3.BackColor = System.Drawing.Color.White
        Me.Tmetin3.Location = New System.Drawing.Point(252, 133)
        Me.Tmetin3.Name = "Tmetin3"
        Me.Tmetin3.Size = New System.Drawing.Size(517, 24)
        Me.Tmetin3.TabIndex = 37
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Location = New System.Drawing.Point(201, 322)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(32, 21)
        Me.Button3.TabIndex = 36
        Me.Button3.Text = "<<"
        '
        'Button4
        '
        Me.Button4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Location = New System.Drawing.Point(201, 304)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 21)
        Me.Button4.TabIndex = 35
        Me.Button4.Text = "<"
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Location = New System.Drawing.Point(201, 265)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 21)
        Me.Button2.TabIndex = 34
        Me.Button2.Text = ">>"
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(201, 247)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 21)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = ">"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.Location = New System.Drawing.Point(232, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(197, 17)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Şubede Çalışacak Kullanıcılar"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.Location = New System.Drawing.Point(9, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(190, 17)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Tüm Kullanıcılar Listesi"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListBox2
        '
        Me.ListBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(235, 217)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(194, 199)
        Me.ListBox2.TabIndex = 30
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 217)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(187, 199)
        Me.ListBox1.TabIndex = 29
        '
        'K_ID
        '
        Me.K_ID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.Location = New System.Drawing.Point(528, 74)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(241, 24)
        Me.K_ID.TabIndex = 28
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.Location = New System.Drawing.Point(465, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Şube Id"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_KKON
        '
        Me.L_KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.L_KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_KKON.ForeColor = System.Drawing.Color.Red
        Me.L_KKON.Location = New System.Drawing.Point(3, 3)
        Me.L_KKON.Name = "L_KKON"
        Me.L_KKON.Size = New System.Drawing.Size(884, 17)
        Me.L_KKON.TabIndex = 25
        Me.L_KKON.Text = "YENİ KAYIT"
        Me.L_KKON.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_Kaydet
        '
        Me.B_Kaydet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.B_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Kaydet.Appearance.Options.UseForeColor = True
        Me.B_Kaydet.Location = New System.Drawing.Point(532, 440)
        Me.B_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.B_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Kaydet.Name = "B_Kaydet"
        Me.B_Kaydet.Size = New System.Drawing.Size(75, 33)
        Me.B_Kaydet.TabIndex = 8
        Me.B_Kaydet.Text = "&Kaydet"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.Location = New System.Drawing.Point(94, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 17)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Şube Adı"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.Location = New System.Drawing.Point(94, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 17)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Şube Kodu"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_Cik2
        '
        Me.B_Cik2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.B_Cik2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Cik2.Appearance.Options.UseForeColor = True
        Me.B_Cik2.Location = New System.Drawing.Point(694, 440)
        Me.B_Cik2.LookAndFeel.SkinName = "Lilian"
        Me.B_Cik2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Cik2.Name = "B_Cik2"
        Me.B_Cik2.Size = New System.Drawing.Size(75, 33)
        Me.B_Cik2.TabIndex = 9
        Me.B_Cik2.Text = "&Cıkış"
        '
        'Tmetin2
        '
        Me.Tmetin2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tmetin2.BackColor = System.Drawing.Color.White
        Me.Tmetin2.Location = New System.Drawing.Point(252, 104)
        Me.Tmetin2.Name = "Tmetin2"
        Me.Tmetin2.Size = New System.Drawing.Size(517, 24)
        Me.Tmetin2.TabIndex = 1
        '
        'Tmetin1
        '
        Me.Tmetin1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tmetin1.BackColor = System.Drawing.Color.White
        Me.Tmetin1.Location = New System.Drawing.Point(252, 74)
        Me.Tmetin1.Name = "Tmetin1"
        Me.Tmetin1.Size = New System.Drawing.Size(193, 24)
        Me.Tmetin1.TabIndex = 0
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(613, 440)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 33)
        Me.SimpleButton1.TabIndex = 48
        Me.SimpleButton1.Text = "&Yeni"
        '
        'Sube
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(898, 537)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Sube"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Şube Tanımları"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_Cik As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_Sec As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Bul As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents B_Sil As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Duzelt As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Ekle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_incele As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents T_HBUL As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LKAYSAY As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents L_KKON As System.Windows.Forms.Label
    Friend WithEvents B_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents B_Cik2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tmetin2 As eyaz.Tmetin
    Friend WithEvents Tmetin1 As eyaz.Tmetin
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Tmetin3 As eyaz.Tmetin
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class
