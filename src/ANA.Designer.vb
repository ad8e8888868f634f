<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ANA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ANA))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.A01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A01_01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A01_02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A01_05 = New System.Windows.Forms.ToolStripSeparator()
        Me.SiteTanımlarıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.A01_09 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ŞubeTanımlarıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.A01_15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A02_01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A02_02 = New System.Windows.Forms.ToolStripSeparator()
        Me.A02_04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A02_06 = New System.Windows.Forms.ToolStripSeparator()
        Me.İnternetSiparişTakibiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.A02_07 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A02_08 = New System.Windows.Forms.ToolStripSeparator()
        Me.A02_11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A04_01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A04_02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SQLServerBağlantıAyarlarıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.A05 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A05_01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.A05_02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.A01, Me.A02, Me.A03, Me.A04, Me.A05})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(893, 27)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'A01
        '
        Me.A01.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.A01_01, Me.A01_02, Me.A01_05, Me.SiteTanımlarıToolStripMenuItem, Me.A01_09, Me.ŞubeTanımlarıToolStripMenuItem, Me.A01_15})
        Me.A01.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.A01.Name = "A01"
        Me.A01.Size = New System.Drawing.Size(73, 23)
        Me.A01.Tag = "A01"
        Me.A01.Text = "Tanımlar"
        '
        'A01_01
        '
        Me.A01_01.Image = CType(resources.GetObject("A01_01.Image"), System.Drawing.Image)
        Me.A01_01.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A01_01.Name = "A01_01"
        Me.A01_01.Size = New System.Drawing.Size(297, 54)
        Me.A01_01.Tag = "A01_01"
        Me.A01_01.Text = "İl - İlçe Tanımları"
        '
        'A01_02
        '
        Me.A01_02.Image = CType(resources.GetObject("A01_02.Image"), System.Drawing.Image)
        Me.A01_02.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A01_02.Name = "A01_02"
        Me.A01_02.Size = New System.Drawing.Size(297, 54)
        Me.A01_02.Tag = "A01_02"
        Me.A01_02.Text = "Mahalle Tanımları"
        '
        'A01_05
        '
        Me.A01_05.Name = "A01_05"
        Me.A01_05.Size = New System.Drawing.Size(294, 6)
        Me.A01_05.Tag = "A01_05"
        '
        'SiteTanımlarıToolStripMenuItem
        '
        Me.SiteTanımlarıToolStripMenuItem.Image = My.Resources.Resources.map
        Me.SiteTanımlarıToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SiteTanımlarıToolStripMenuItem.Name = "SiteTanımlarıToolStripMenuItem"
        Me.SiteTanımlarıToolStripMenuItem.Size = New System.Drawing.Size(297, 54)
        Me.SiteTanımlarıToolStripMenuItem.Text = "Site Tanımları"
        '
        'A01_09
        '
        Me.A01_09.Image = CType(resources.GetObject("A01_09.Image"), System.Drawing.Image)
        Me.A01_09.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A01_09.Name = "A01_09"
        Me.A01_09.Size = New System.Drawing.Size(297, 54)
        Me.A01_09.Tag = "A01_09"
        Me.A01_09.Text = "Standart Adres Tanımları Yükle"
        '
        'ŞubeTanımlarıToolStripMenuItem
        '
        Me.ŞubeTanımlarıToolStripMenuItem.Name = "ŞubeTanımlarıToolStripMenuItem"
        Me.ŞubeTanımlarıToolStripMenuItem.Size = New System.Drawing.Size(297, 54)
        Me.ŞubeTanımlarıToolStripMenuItem.Text = "Şube Tanımları"
        '
        'A01_15
        '
        Me.A01_15.Name = "A01_15"
        Me.A01_15.Size = New System.Drawing.Size(297, 54)
        Me.A01_15.Tag = "A01_15"
        Me.A01_15.Text = "Ürün İptal Nedenleri"
        '
        'A02
        '
        Me.A02.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.A02_01, Me.A02_02, Me.A02_04, Me.A02_06, Me.İnternetSiparişTakibiToolStripMenuItem, Me.A02_07, Me.A02_08, Me.A02_11})
        Me.A02.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.A02.Name = "A02"
        Me.A02.Size = New System.Drawing.Size(68, 23)
        Me.A02.Tag = "A02"
        Me.A02.Text = "İşlemler"
        '
        'A02_01
        '
        Me.A02_01.Image = CType(resources.GetObject("A02_01.Image"), System.Drawing.Image)
        Me.A02_01.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A02_01.Name = "A02_01"
        Me.A02_01.Size = New System.Drawing.Size(250, 54)
        Me.A02_01.Tag = "A02_01"
        Me.A02_01.Text = "Müşteri Tanıtma"
        '
        'A02_02
        '
        Me.A02_02.Name = "A02_02"
        Me.A02_02.Size = New System.Drawing.Size(247, 6)
        Me.A02_02.Tag = "A02_02"
        '
        'A02_04
        '
        Me.A02_04.Image = CType(resources.GetObject("A02_04.Image"), System.Drawing.Image)
        Me.A02_04.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A02_04.Name = "A02_04"
        Me.A02_04.Size = New System.Drawing.Size(250, 54)
        Me.A02_04.Tag = "A02_04"
        Me.A02_04.Text = "Paket Adisyon"
        '
        'A02_06
        '
        Me.A02_06.Name = "A02_06"
        Me.A02_06.Size = New System.Drawing.Size(247, 6)
        Me.A02_06.Tag = "A02_06"
        '
        'İnternetSiparişTakibiToolStripMenuItem
        '
        Me.İnternetSiparişTakibiToolStripMenuItem.Image = My.Resources.Resources.hizli1
        Me.İnternetSiparişTakibiToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.İnternetSiparişTakibiToolStripMenuItem.Name = "İnternetSiparişTakibiToolStripMenuItem"
        Me.İnternetSiparişTakibiToolStripMenuItem.Size = New System.Drawing.Size(250, 54)
        Me.İnternetSiparişTakibiToolStripMenuItem.Text = "İnternet Sipariş Takibi"
        '
        'A02_07
        '
        Me.A02_07.Image = CType(resources.GetObject("A02_07.Image"), System.Drawing.Image)
        Me.A02_07.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A02_07.Name = "A02_07"
        Me.A02_07.Size = New System.Drawing.Size(250, 54)
        Me.A02_07.Tag = "A02_07"
        Me.A02_07.Text = "Telefon Araması Yakala"
        '
        'A02_08
        '
        Me.A02_08.Name = "A02_08"
        Me.A02_08.Size = New System.Drawing.Size(247, 6)
        Me.A02_08.Tag = "A02_08"
        '
        'A02_11
        '
        Me.A02_11.Image = CType(resources.GetObject("A02_11.Image"), System.Drawing.Image)
        Me.A02_11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A02_11.Name = "A02_11"
        Me.A02_11.Size = New System.Drawing.Size(250, 54)
        Me.A02_11.Tag = "A02_11"
        Me.A02_11.Text = "Sipariş Takibi"
        '
        'A03
        '
        Me.A03.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.A03.Name = "A03"
        Me.A03.Size = New System.Drawing.Size(73, 23)
        Me.A03.Tag = "A03"
        Me.A03.Text = "Raporlar"
        '
        'A04
        '
        Me.A04.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.A04_01, Me.A04_02, Me.SQLServerBağlantıAyarlarıToolStripMenuItem})
        Me.A04.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.A04.Name = "A04"
        Me.A04.Size = New System.Drawing.Size(64, 23)
        Me.A04.Tag = "A04"
        Me.A04.Text = "Ayarlar"
        '
        'A04_01
        '
        Me.A04_01.Image = CType(resources.GetObject("A04_01.Image"), System.Drawing.Image)
        Me.A04_01.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A04_01.Name = "A04_01"
        Me.A04_01.Size = New System.Drawing.Size(201, 38)
        Me.A04_01.Tag = "A04_01"
        Me.A04_01.Text = "Tabloları Oluştur"
        '
        'A04_02
        '
        Me.A04_02.Image = CType(resources.GetObject("A04_02.Image"), System.Drawing.Image)
        Me.A04_02.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A04_02.Name = "A04_02"
        Me.A04_02.Size = New System.Drawing.Size(201, 38)
        Me.A04_02.Tag = "A04_02"
        Me.A04_02.Text = "Tabloları Güncelle"
        '
        'SQLServerBağlantıAyarlarıToolStripMenuItem
        '
        Me.SQLServerBağlantıAyarlarıToolStripMenuItem.Name = "SQLServerBağlantıAyarlarıToolStripMenuItem"
        Me.SQLServerBağlantıAyarlarıToolStripMenuItem.Size = New System.Drawing.Size(201, 38)
        Me.SQLServerBağlantıAyarlarıToolStripMenuItem.Text = "SQL Server Bağlantı Ayarları"
        '
        'A05
        '
        Me.A05.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.A05_01, Me.A05_02})
        Me.A05.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.A05.Name = "A05"
        Me.A05.Size = New System.Drawing.Size(49, 23)
        Me.A05.Tag = "A05"
        Me.A05.Text = "Çıkış"
        '
        'A05_01
        '
        Me.A05_01.Image = CType(resources.GetObject("A05_01.Image"), System.Drawing.Image)
        Me.A05_01.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A05_01.Name = "A05_01"
        Me.A05_01.Size = New System.Drawing.Size(197, 38)
        Me.A05_01.Tag = "A05_01"
        Me.A05_01.Text = "Yazılım Hakkında"
        '
        'A05_02
        '
        Me.A05_02.Image = CType(resources.GetObject("A05_02.Image"), System.Drawing.Image)
        Me.A05_02.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.A05_02.Name = "A05_02"
        Me.A05_02.Size = New System.Drawing.Size(197, 38)
        Me.A05_02.Tag = "A05_02"
        Me.A05_02.Text = "Çıkış"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.SimpleButton3)
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(125, 571)
        Me.Panel1.TabIndex = 4
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SimpleButton3.Image = My.Resources.Resources.Adsız1
        Me.SimpleButton3.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton3.Location = New System.Drawing.Point(4, 370)
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(116, 93)
        Me.SimpleButton3.TabIndex = 11
        Me.SimpleButton3.Text = "Web Sipariş"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.BackgroundImage = My.Resources.Resources.paket1
        Me.SimpleButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton2.Location = New System.Drawing.Point(4, 282)
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(116, 83)
        Me.SimpleButton2.TabIndex = 10
        Me.SimpleButton2.Text = "Sipariş Takibi"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.BackgroundImage = My.Resources.Resources.paket1
        Me.SimpleButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton1.Location = New System.Drawing.Point(5, 15)
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(116, 83)
        Me.SimpleButton1.TabIndex = 9
        Me.SimpleButton1.Text = "Müşteri Tanıtma"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.Button1.Location = New System.Drawing.Point(4, 485)
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 83)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Programı Kapat"
        '
        'Button5
        '
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.AutoWidthInLayoutControl = True
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.Button5.Location = New System.Drawing.Point(4, 193)
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(116, 83)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "Telefon"
        '
        'Button7
        '
        Me.Button7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseFont = True
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.BackgroundImage = My.Resources.Resources.paket1
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.Button7.Location = New System.Drawing.Point(4, 104)
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(116, 83)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Paket Adisyon"
        '
        'ANA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.beyaz
        Me.ClientSize = New System.Drawing.Size(893, 598)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ANA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0"
        Me.Text = "Adisyon Çağrı Merkezi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents A01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A05_01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A05_02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A04_01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A01_02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A04_02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A01_09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents A02_07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A02_01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents A02_04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A01_01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A01_05 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents A02_02 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents A02_06 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents A02_08 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents A02_11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SiteTanımlarıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents İnternetSiparişTakibiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ŞubeTanımlarıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A01_15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SQLServerBağlantıAyarlarıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
