<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOKFIYAT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents S_KODU As System.Windows.Forms.Label
    Friend WithEvents S_ADI As System.Windows.Forms.Label
    Friend WithEvents FIYAT As System.Windows.Forms.Label
    Friend WithEvents C_ADI As System.Windows.Forms.Label
    Friend WithEvents C_KODU As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FIYAT_ADI As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(STOKFIYAT))
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.S_KODU = New System.Windows.Forms.Label
        Me.S_ADI = New System.Windows.Forms.Label
        Me.FIYAT_ADI = New System.Windows.Forms.Label
        Me.FIYAT = New System.Windows.Forms.Label
        Me.C_ADI = New System.Windows.Forms.Label
        Me.C_KODU = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(8, 88)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(512, 340)
        Me.ListBox1.TabIndex = 0
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = True
        Me.BFis_Kaydet.Image = CType(resources.GetObject("BFis_Kaydet.Image"), System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(448, 440)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(72, 32)
        Me.BFis_Kaydet.TabIndex = 19
        Me.BFis_Kaydet.Text = "&Kapat"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Stok"
        '
        'S_KODU
        '
        Me.S_KODU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.S_KODU.Location = New System.Drawing.Point(64, 32)
        Me.S_KODU.Name = "S_KODU"
        Me.S_KODU.Size = New System.Drawing.Size(120, 23)
        Me.S_KODU.TabIndex = 22
        '
        'S_ADI
        '
        Me.S_ADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.S_ADI.Location = New System.Drawing.Point(192, 32)
        Me.S_ADI.Name = "S_ADI"
        Me.S_ADI.Size = New System.Drawing.Size(328, 23)
        Me.S_ADI.TabIndex = 23
        '
        'FIYAT_ADI
        '
        Me.FIYAT_ADI.Location = New System.Drawing.Point(16, 442)
        Me.FIYAT_ADI.Name = "FIYAT_ADI"
        Me.FIYAT_ADI.Size = New System.Drawing.Size(192, 16)
        Me.FIYAT_ADI.TabIndex = 24
        '
        'FIYAT
        '
        Me.FIYAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FIYAT.Location = New System.Drawing.Point(208, 440)
        Me.FIYAT.Name = "FIYAT"
        Me.FIYAT.Size = New System.Drawing.Size(152, 23)
        Me.FIYAT.TabIndex = 25
        Me.FIYAT.Text = "0"
        Me.FIYAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C_ADI
        '
        Me.C_ADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C_ADI.Location = New System.Drawing.Point(192, 56)
        Me.C_ADI.Name = "C_ADI"
        Me.C_ADI.Size = New System.Drawing.Size(328, 23)
        Me.C_ADI.TabIndex = 28
        '
        'C_KODU
        '
        Me.C_KODU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C_KODU.Location = New System.Drawing.Point(64, 56)
        Me.C_KODU.Name = "C_KODU"
        Me.C_KODU.Size = New System.Drawing.Size(120, 23)
        Me.C_KODU.TabIndex = 27
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Cari"
        '
        'Button1
        '
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(368, 440)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 32)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "&Seç"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(192, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 23)
        Me.Label2.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(72, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Döviz Fiyatı Kur Tarihi"
        '
        'STOKFIYAT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(536, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.C_ADI)
        Me.Controls.Add(Me.C_KODU)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FIYAT)
        Me.Controls.Add(Me.FIYAT_ADI)
        Me.Controls.Add(Me.S_ADI)
        Me.Controls.Add(Me.S_KODU)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BFis_Kaydet)
        Me.Controls.Add(Me.ListBox1)
        Me.ForeColor = System.Drawing.Color.RoyalBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "STOKFIYAT"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Stok Fiyatları"
        Me.ResumeLayout(False)

    End Sub

End Class
