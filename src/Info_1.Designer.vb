<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Info_1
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TELEFON = New System.Windows.Forms.TextBox()
        Me.B_Bul = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_KOD = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.T_ADI = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.T_ADRES1 = New System.Windows.Forms.TextBox()
        Me.T_ADRES2 = New System.Windows.Forms.TextBox()
        Me.T_ADRES3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CB_MAHALLE = New System.Windows.Forms.ComboBox()
        Me.B_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.B_Cik = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 24)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Telefon"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TELEFON
        '
        Me.TELEFON.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TELEFON.ForeColor = System.Drawing.Color.Red
        Me.TELEFON.Location = New System.Drawing.Point(108, 15)
        Me.TELEFON.MaxLength = 50
        Me.TELEFON.Name = "TELEFON"
        Me.TELEFON.Size = New System.Drawing.Size(220, 26)
        Me.TELEFON.TabIndex = 0
        '
        'B_Bul
        '
        Me.B_Bul.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Bul.Appearance.Options.UseForeColor = True
        Me.B_Bul.Location = New System.Drawing.Point(334, 13)
        Me.B_Bul.LookAndFeel.SkinName = "Lilian"
        Me.B_Bul.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Bul.Name = "B_Bul"
        Me.B_Bul.Size = New System.Drawing.Size(75, 30)
        Me.B_Bul.TabIndex = 1
        Me.B_Bul.Text = "&Bul"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 24)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Müşteri Kodu"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_KOD
        '
        Me.L_KOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_KOD.ForeColor = System.Drawing.Color.Green
        Me.L_KOD.Location = New System.Drawing.Point(108, 50)
        Me.L_KOD.Name = "L_KOD"
        Me.L_KOD.Size = New System.Drawing.Size(300, 24)
        Me.L_KOD.TabIndex = 12
        Me.L_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 24)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Adı Soyadı"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'T_ADI
        '
        Me.T_ADI.Location = New System.Drawing.Point(108, 84)
        Me.T_ADI.MaxLength = 100
        Me.T_ADI.Name = "T_ADI"
        Me.T_ADI.Size = New System.Drawing.Size(450, 20)
        Me.T_ADI.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 24)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Adres"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'T_ADRES1
        '
        Me.T_ADRES1.Location = New System.Drawing.Point(108, 114)
        Me.T_ADRES1.MaxLength = 100
        Me.T_ADRES1.Name = "T_ADRES1"
        Me.T_ADRES1.Size = New System.Drawing.Size(450, 20)
        Me.T_ADRES1.TabIndex = 3
        '
        'T_ADRES2
        '
        Me.T_ADRES2.Location = New System.Drawing.Point(108, 140)
        Me.T_ADRES2.MaxLength = 100
        Me.T_ADRES2.Name = "T_ADRES2"
        Me.T_ADRES2.Size = New System.Drawing.Size(450, 20)
        Me.T_ADRES2.TabIndex = 4
        '
        'T_ADRES3
        '
        Me.T_ADRES3.Location = New System.Drawing.Point(108, 166)
        Me.T_ADRES3.MaxLength = 100
        Me.T_ADRES3.Name = "T_ADRES3"
        Me.T_ADRES3.Size = New System.Drawing.Size(450, 20)
        Me.T_ADRES3.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 24)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Mahalle"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_MAHALLE
        '
        Me.CB_MAHALLE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_MAHALLE.FormattingEnabled = True
        Me.CB_MAHALLE.Location = New System.Drawing.Point(108, 194)
        Me.CB_MAHALLE.Name = "CB_MAHALLE"
        Me.CB_MAHALLE.Size = New System.Drawing.Size(450, 21)
        Me.CB_MAHALLE.TabIndex = 6
        '
        'B_Kaydet
        '
        Me.B_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Kaydet.Appearance.Options.UseForeColor = True
        Me.B_Kaydet.Location = New System.Drawing.Point(402, 230)
        Me.B_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.B_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Kaydet.Name = "B_Kaydet"
        Me.B_Kaydet.Size = New System.Drawing.Size(75, 33)
        Me.B_Kaydet.TabIndex = 7
        Me.B_Kaydet.Text = "&Kaydet"
        '
        'B_Cik
        '
        Me.B_Cik.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Cik.Appearance.Options.UseForeColor = True
        Me.B_Cik.Location = New System.Drawing.Point(483, 230)
        Me.B_Cik.LookAndFeel.SkinName = "Lilian"
        Me.B_Cik.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Cik.Name = "B_Cik"
        Me.B_Cik.Size = New System.Drawing.Size(75, 33)
        Me.B_Cik.TabIndex = 8
        Me.B_Cik.Text = "&Çıkış"
        '
        'Info_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(584, 281)
        Me.Controls.Add(Me.B_Cik)
        Me.Controls.Add(Me.B_Kaydet)
        Me.Controls.Add(Me.CB_MAHALLE)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.T_ADRES3)
        Me.Controls.Add(Me.T_ADRES2)
        Me.Controls.Add(Me.T_ADRES1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.T_ADI)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.L_KOD)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.B_Bul)
        Me.Controls.Add(Me.TELEFON)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Name = "Info_1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Müşteri Tanıtma"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TELEFON As System.Windows.Forms.TextBox
    Friend WithEvents B_Bul As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_KOD As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T_ADI As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents T_ADRES1 As System.Windows.Forms.TextBox
    Friend WithEvents T_ADRES2 As System.Windows.Forms.TextBox
    Friend WithEvents T_ADRES3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CB_MAHALLE As System.Windows.Forms.ComboBox
    Friend WithEvents B_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Cik As DevExpress.XtraEditors.SimpleButton
End Class
