<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tutar_Kapat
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
        Me.SMASA = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TKASA1 = New System.Windows.Forms.TextBox()
        Me.TBANKA1 = New System.Windows.Forms.TextBox()
        Me.TBANKA2 = New System.Windows.Forms.TextBox()
        Me.TBANKA3 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LTOPLAM = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.KASA1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BANKA1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BANKA2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BANKA3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TL_K1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.LCari_Hesap = New System.Windows.Forms.Label()
        Me.TISK1 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TACIK1 = New System.Windows.Forms.TextBox()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Keypad1 = New TORREVIA.keypad()
        Me.L_ANOTU = New System.Windows.Forms.Label()
        Me.L_ANOSU = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'SMASA
        '
        Me.SMASA.BackColor = System.Drawing.Color.White
        Me.SMASA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SMASA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SMASA.ForeColor = System.Drawing.Color.Red
        Me.SMASA.Location = New System.Drawing.Point(3, 6)
        Me.SMASA.Name = "SMASA"
        Me.SMASA.Size = New System.Drawing.Size(173, 32)
        Me.SMASA.TabIndex = 12
        Me.SMASA.Tag = "-1"
        Me.SMASA.Text = "SATIŞ"
        Me.SMASA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(3, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(356, 35)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Hesap Tutarı"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(390, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 35)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(589, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 35)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "TL"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(363, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 35)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = ":"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TKASA1
        '
        Me.TKASA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TKASA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TKASA1.Location = New System.Drawing.Point(390, 254)
        Me.TKASA1.Multiline = True
        Me.TKASA1.Name = "TKASA1"
        Me.TKASA1.Size = New System.Drawing.Size(193, 38)
        Me.TKASA1.TabIndex = 21
        Me.TKASA1.Text = "0"
        Me.TKASA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBANKA1
        '
        Me.TBANKA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TBANKA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TBANKA1.Location = New System.Drawing.Point(390, 297)
        Me.TBANKA1.Multiline = True
        Me.TBANKA1.Name = "TBANKA1"
        Me.TBANKA1.Size = New System.Drawing.Size(193, 38)
        Me.TBANKA1.TabIndex = 22
        Me.TBANKA1.Text = "0"
        Me.TBANKA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBANKA2
        '
        Me.TBANKA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TBANKA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TBANKA2.Location = New System.Drawing.Point(390, 340)
        Me.TBANKA2.Multiline = True
        Me.TBANKA2.Name = "TBANKA2"
        Me.TBANKA2.Size = New System.Drawing.Size(193, 38)
        Me.TBANKA2.TabIndex = 23
        Me.TBANKA2.Text = "0"
        Me.TBANKA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBANKA3
        '
        Me.TBANKA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TBANKA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TBANKA3.Location = New System.Drawing.Point(390, 384)
        Me.TBANKA3.Multiline = True
        Me.TBANKA3.Name = "TBANKA3"
        Me.TBANKA3.Size = New System.Drawing.Size(193, 38)
        Me.TBANKA3.TabIndex = 24
        Me.TBANKA3.Text = "0"
        Me.TBANKA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(363, 254)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 38)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = ":"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(363, 297)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 38)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = ":"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(363, 340)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 38)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = ":"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(363, 384)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 38)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = ":"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Plum
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label17.Location = New System.Drawing.Point(3, 206)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(653, 45)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Hesap Kapama Şekli"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LTOPLAM
        '
        Me.LTOPLAM.BackColor = System.Drawing.Color.White
        Me.LTOPLAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LTOPLAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.LTOPLAM.Location = New System.Drawing.Point(390, 471)
        Me.LTOPLAM.Name = "LTOPLAM"
        Me.LTOPLAM.Size = New System.Drawing.Size(193, 35)
        Me.LTOPLAM.TabIndex = 34
        Me.LTOPLAM.Text = "0"
        Me.LTOPLAM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Location = New System.Drawing.Point(669, 483)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(250, 78)
        Me.Button1.TabIndex = 35
        Me.Button1.Text = "Onayla"
        '
        'Button2
        '
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Location = New System.Drawing.Point(669, 567)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(250, 64)
        Me.Button2.TabIndex = 36
        Me.Button2.Text = "Çıkış"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(363, 123)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 35)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = ":"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(589, 123)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 35)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "TL"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(390, 123)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(193, 35)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "0"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(3, 123)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(356, 35)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "Önceden Ödenen"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(363, 159)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 35)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = ":"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(589, 159)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 35)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "TL"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label25.Location = New System.Drawing.Point(390, 159)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(193, 35)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "0"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(3, 159)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(356, 35)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "Kalan Hesap Tutarı"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KASA1
        '
        Me.KASA1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.KASA1.Appearance.Options.UseFont = True
        Me.KASA1.Location = New System.Drawing.Point(3, 254)
        Me.KASA1.LookAndFeel.SkinName = "Lilian"
        Me.KASA1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.KASA1.Name = "KASA1"
        Me.KASA1.Size = New System.Drawing.Size(356, 38)
        Me.KASA1.TabIndex = 45
        Me.KASA1.Tag = "0"
        Me.KASA1.Text = "..."
        '
        'BANKA1
        '
        Me.BANKA1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.BANKA1.Appearance.Options.UseFont = True
        Me.BANKA1.Location = New System.Drawing.Point(3, 297)
        Me.BANKA1.LookAndFeel.SkinName = "Lilian"
        Me.BANKA1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BANKA1.Name = "BANKA1"
        Me.BANKA1.Size = New System.Drawing.Size(356, 38)
        Me.BANKA1.TabIndex = 46
        Me.BANKA1.Tag = "0"
        Me.BANKA1.Text = "..."
        '
        'BANKA2
        '
        Me.BANKA2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.BANKA2.Appearance.Options.UseFont = True
        Me.BANKA2.Location = New System.Drawing.Point(3, 340)
        Me.BANKA2.LookAndFeel.SkinName = "Lilian"
        Me.BANKA2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BANKA2.Name = "BANKA2"
        Me.BANKA2.Size = New System.Drawing.Size(356, 38)
        Me.BANKA2.TabIndex = 47
        Me.BANKA2.Tag = "0"
        Me.BANKA2.Text = "..."
        '
        'BANKA3
        '
        Me.BANKA3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.BANKA3.Appearance.Options.UseFont = True
        Me.BANKA3.Location = New System.Drawing.Point(3, 384)
        Me.BANKA3.LookAndFeel.SkinName = "Lilian"
        Me.BANKA3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BANKA3.Name = "BANKA3"
        Me.BANKA3.Size = New System.Drawing.Size(356, 38)
        Me.BANKA3.TabIndex = 48
        Me.BANKA3.Tag = "0"
        Me.BANKA3.Text = "..."
        '
        'TL_K1
        '
        Me.TL_K1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TL_K1.Appearance.Options.UseFont = True
        Me.TL_K1.Location = New System.Drawing.Point(589, 254)
        Me.TL_K1.LookAndFeel.SkinName = "Lilian"
        Me.TL_K1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TL_K1.Name = "TL_K1"
        Me.TL_K1.Size = New System.Drawing.Size(67, 38)
        Me.TL_K1.TabIndex = 49
        Me.TL_K1.Text = "TL"
        '
        'Button3
        '
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Location = New System.Drawing.Point(589, 297)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(67, 38)
        Me.Button3.TabIndex = 50
        Me.Button3.Text = "TL"
        '
        'Button4
        '
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Location = New System.Drawing.Point(589, 340)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(67, 38)
        Me.Button4.TabIndex = 51
        Me.Button4.Text = "TL"
        '
        'Button5
        '
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Location = New System.Drawing.Point(589, 384)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(67, 38)
        Me.Button5.TabIndex = 52
        Me.Button5.Text = "TL"
        '
        'LCari_Hesap
        '
        Me.LCari_Hesap.BackColor = System.Drawing.Color.White
        Me.LCari_Hesap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LCari_Hesap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LCari_Hesap.ForeColor = System.Drawing.Color.Green
        Me.LCari_Hesap.Location = New System.Drawing.Point(365, 6)
        Me.LCari_Hesap.Name = "LCari_Hesap"
        Me.LCari_Hesap.Size = New System.Drawing.Size(325, 32)
        Me.LCari_Hesap.TabIndex = 53
        Me.LCari_Hesap.Tag = "0"
        Me.LCari_Hesap.Text = "Cari Hesap Kaydı"
        Me.LCari_Hesap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TISK1
        '
        Me.TISK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TISK1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TISK1.Location = New System.Drawing.Point(390, 585)
        Me.TISK1.Multiline = True
        Me.TISK1.Name = "TISK1"
        Me.TISK1.Size = New System.Drawing.Size(193, 35)
        Me.TISK1.TabIndex = 57
        Me.TISK1.Text = "0"
        Me.TISK1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton1
        '
        Me.RadioButton1.BackColor = System.Drawing.Color.White
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(6, 585)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(190, 35)
        Me.RadioButton1.TabIndex = 58
        Me.RadioButton1.Text = "Tutar İskonto"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.BackColor = System.Drawing.Color.White
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(214, 585)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(170, 35)
        Me.RadioButton2.TabIndex = 59
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "(%) İskonto"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(363, 427)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 39)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = ":"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(3, 427)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(356, 39)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Açık Hesap Tutar Toplamı"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TACIK1
        '
        Me.TACIK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TACIK1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TACIK1.Location = New System.Drawing.Point(390, 427)
        Me.TACIK1.Multiline = True
        Me.TACIK1.Name = "TACIK1"
        Me.TACIK1.Size = New System.Drawing.Size(193, 39)
        Me.TACIK1.TabIndex = 62
        Me.TACIK1.Text = "0"
        Me.TACIK1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button6
        '
        Me.Button6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Location = New System.Drawing.Point(589, 427)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(67, 39)
        Me.Button6.TabIndex = 63
        Me.Button6.Text = "TL"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(363, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 35)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = ":"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(589, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 35)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "TL"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(390, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(193, 35)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "0"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(3, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(356, 35)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "İskonto Tutarı"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label11.Location = New System.Drawing.Point(3, 522)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(653, 45)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "Uygulanacak İskonto"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Keypad1
        '
        Me.Keypad1.BackColor = System.Drawing.Color.White
        Me.Keypad1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Keypad1.Location = New System.Drawing.Point(669, 49)
        Me.Keypad1.Name = "Keypad1"
        Me.Keypad1.Size = New System.Drawing.Size(250, 427)
        Me.Keypad1.TabIndex = 0
        '
        'L_ANOTU
        '
        Me.L_ANOTU.BackColor = System.Drawing.Color.White
        Me.L_ANOTU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_ANOTU.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ANOTU.ForeColor = System.Drawing.Color.Blue
        Me.L_ANOTU.Location = New System.Drawing.Point(669, 6)
        Me.L_ANOTU.Name = "L_ANOTU"
        Me.L_ANOTU.Size = New System.Drawing.Size(260, 32)
        Me.L_ANOTU.TabIndex = 164
        Me.L_ANOTU.Tag = "0"
        Me.L_ANOTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_ANOSU
        '
        Me.L_ANOSU.BackColor = System.Drawing.Color.White
        Me.L_ANOSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_ANOSU.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ANOSU.ForeColor = System.Drawing.Color.Blue
        Me.L_ANOSU.Location = New System.Drawing.Point(176, 6)
        Me.L_ANOSU.Name = "L_ANOSU"
        Me.L_ANOSU.Size = New System.Drawing.Size(183, 32)
        Me.L_ANOSU.TabIndex = 163
        Me.L_ANOSU.Tag = "-1"
        Me.L_ANOSU.Text = "0"
        Me.L_ANOSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tutar_Kapat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(927, 632)
        Me.ControlBox = False
        Me.Controls.Add(Me.L_ANOTU)
        Me.Controls.Add(Me.L_ANOSU)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.TACIK1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.TISK1)
        Me.Controls.Add(Me.LCari_Hesap)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TL_K1)
        Me.Controls.Add(Me.BANKA3)
        Me.Controls.Add(Me.BANKA2)
        Me.Controls.Add(Me.BANKA1)
        Me.Controls.Add(Me.KASA1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LTOPLAM)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TBANKA3)
        Me.Controls.Add(Me.TBANKA2)
        Me.Controls.Add(Me.TBANKA1)
        Me.Controls.Add(Me.TKASA1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.SMASA)
        Me.Controls.Add(Me.Keypad1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Tutar_Kapat"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tutar Bazında Masayı Kapat"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Keypad1 As keypad
    Friend WithEvents SMASA As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TKASA1 As System.Windows.Forms.TextBox
    Friend WithEvents TBANKA1 As System.Windows.Forms.TextBox
    Friend WithEvents TBANKA2 As System.Windows.Forms.TextBox
    Friend WithEvents TBANKA3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LTOPLAM As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents KASA1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BANKA1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BANKA2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BANKA3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TL_K1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LCari_Hesap As System.Windows.Forms.Label
    Friend WithEvents TISK1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TACIK1 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents L_ANOTU As System.Windows.Forms.Label
    Friend WithEvents L_ANOSU As System.Windows.Forms.Label
End Class
