<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ButList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Klavye = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Kapat = New System.Windows.Forms.PictureBox()
        Me.Sec = New System.Windows.Forms.PictureBox()
        Me.Saga = New System.Windows.Forms.PictureBox()
        Me.Sola = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.But_Keypad1 = New TORREVIA.But_Keypad()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button19 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        CType(Me.Klavye, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kapat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Saga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sola, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Klavye)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Kapat)
        Me.Panel1.Controls.Add(Me.Sec)
        Me.Panel1.Controls.Add(Me.Saga)
        Me.Panel1.Controls.Add(Me.Sola)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(537, 86)
        Me.Panel1.TabIndex = 0
        '
        'Klavye
        '
        Me.Klavye.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Klavye.Image = My.Resources.Resources.Charmap
        Me.Klavye.Location = New System.Drawing.Point(395, 39)
        Me.Klavye.Name = "Klavye"
        Me.Klavye.Size = New System.Drawing.Size(46, 41)
        Me.Klavye.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Klavye.TabIndex = 46
        Me.Klavye.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(388, 76)
        Me.TextBox1.TabIndex = 7
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.sil
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(442, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(43, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'Kapat
        '
        Me.Kapat.BackgroundImage = My.Resources.Resources.dm3
        Me.Kapat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Kapat.Location = New System.Drawing.Point(486, -1)
        Me.Kapat.Name = "Kapat"
        Me.Kapat.Size = New System.Drawing.Size(44, 39)
        Me.Kapat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Kapat.TabIndex = 5
        Me.Kapat.TabStop = False
        '
        'Sec
        '
        Me.Sec.BackgroundImage = My.Resources.Resources.dm4
        Me.Sec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sec.Location = New System.Drawing.Point(397, 0)
        Me.Sec.Name = "Sec"
        Me.Sec.Size = New System.Drawing.Size(43, 38)
        Me.Sec.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Sec.TabIndex = 4
        Me.Sec.TabStop = False
        '
        'Saga
        '
        Me.Saga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Saga.BackgroundImage = My.Resources.Resources.sag
        Me.Saga.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Saga.Location = New System.Drawing.Point(486, 45)
        Me.Saga.Name = "Saga"
        Me.Saga.Size = New System.Drawing.Size(44, 38)
        Me.Saga.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Saga.TabIndex = 1
        Me.Saga.TabStop = False
        Me.Saga.Visible = False
        '
        'Sola
        '
        Me.Sola.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sola.BackgroundImage = My.Resources.Resources.sol
        Me.Sola.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sola.Location = New System.Drawing.Point(442, 45)
        Me.Sola.Name = "Sola"
        Me.Sola.Size = New System.Drawing.Size(43, 38)
        Me.Sola.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Sola.TabIndex = 0
        Me.Sola.TabStop = False
        Me.Sola.Visible = False
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.But_Keypad1)
        Me.Panel3.Controls.Add(Me.Button20)
        Me.Panel3.Controls.Add(Me.Button19)
        Me.Panel3.Controls.Add(Me.Button18)
        Me.Panel3.Controls.Add(Me.Button17)
        Me.Panel3.Controls.Add(Me.Button16)
        Me.Panel3.Controls.Add(Me.Button15)
        Me.Panel3.Controls.Add(Me.Button14)
        Me.Panel3.Controls.Add(Me.Button13)
        Me.Panel3.Controls.Add(Me.Button12)
        Me.Panel3.Controls.Add(Me.Button11)
        Me.Panel3.Controls.Add(Me.Button10)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 86)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(537, 406)
        Me.Panel3.TabIndex = 3
        '
        'But_Keypad1
        '
        Me.But_Keypad1.BackColor = System.Drawing.Color.Transparent
        Me.But_Keypad1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.But_Keypad1.Location = New System.Drawing.Point(5, 3)
        Me.But_Keypad1.Name = "But_Keypad1"
        Me.But_Keypad1.Size = New System.Drawing.Size(311, 398)
        Me.But_Keypad1.TabIndex = 20
        Me.But_Keypad1.Visible = False
        '
        'Button20
        '
        Me.Button20.Appearance.Options.UseTextOptions = True
        Me.Button20.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button20.Location = New System.Drawing.Point(401, 323)
        Me.Button20.LookAndFeel.SkinName = "Lilian"
        Me.Button20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(131, 79)
        Me.Button20.TabIndex = 19
        Me.Button20.Text = "Button20"
        Me.Button20.Visible = False
        '
        'Button19
        '
        Me.Button19.Appearance.Options.UseTextOptions = True
        Me.Button19.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button19.Location = New System.Drawing.Point(269, 323)
        Me.Button19.LookAndFeel.SkinName = "Lilian"
        Me.Button19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(131, 79)
        Me.Button19.TabIndex = 18
        Me.Button19.Text = "Button19"
        Me.Button19.Visible = False
        '
        'Button18
        '
        Me.Button18.Appearance.Options.UseTextOptions = True
        Me.Button18.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button18.Location = New System.Drawing.Point(137, 323)
        Me.Button18.LookAndFeel.SkinName = "Lilian"
        Me.Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(131, 79)
        Me.Button18.TabIndex = 17
        Me.Button18.Text = "Button18"
        Me.Button18.Visible = False
        '
        'Button17
        '
        Me.Button17.Appearance.Options.UseTextOptions = True
        Me.Button17.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button17.Location = New System.Drawing.Point(5, 323)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(131, 79)
        Me.Button17.TabIndex = 16
        Me.Button17.Text = "Button17"
        Me.Button17.Visible = False
        '
        'Button16
        '
        Me.Button16.Appearance.Options.UseTextOptions = True
        Me.Button16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button16.Location = New System.Drawing.Point(401, 243)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(131, 79)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "Button16"
        Me.Button16.Visible = False
        '
        'Button15
        '
        Me.Button15.Appearance.Options.UseTextOptions = True
        Me.Button15.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button15.Location = New System.Drawing.Point(269, 243)
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(131, 79)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "Button15"
        Me.Button15.Visible = False
        '
        'Button14
        '
        Me.Button14.Appearance.Options.UseTextOptions = True
        Me.Button14.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button14.Location = New System.Drawing.Point(137, 243)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(131, 79)
        Me.Button14.TabIndex = 13
        Me.Button14.Text = "Button14"
        Me.Button14.Visible = False
        '
        'Button13
        '
        Me.Button13.Appearance.Options.UseTextOptions = True
        Me.Button13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button13.Location = New System.Drawing.Point(5, 243)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(131, 79)
        Me.Button13.TabIndex = 12
        Me.Button13.Text = "Button13"
        Me.Button13.Visible = False
        '
        'Button12
        '
        Me.Button12.Appearance.Options.UseTextOptions = True
        Me.Button12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button12.Location = New System.Drawing.Point(401, 163)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(131, 79)
        Me.Button12.TabIndex = 11
        Me.Button12.Text = "Button12"
        Me.Button12.Visible = False
        '
        'Button11
        '
        Me.Button11.Appearance.Options.UseTextOptions = True
        Me.Button11.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button11.Location = New System.Drawing.Point(269, 163)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(131, 79)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "Button11"
        Me.Button11.Visible = False
        '
        'Button10
        '
        Me.Button10.Appearance.Options.UseTextOptions = True
        Me.Button10.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button10.Location = New System.Drawing.Point(137, 163)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(131, 79)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "Button10"
        Me.Button10.Visible = False
        '
        'Button9
        '
        Me.Button9.Appearance.Options.UseTextOptions = True
        Me.Button9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button9.Location = New System.Drawing.Point(5, 163)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(131, 79)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Button9"
        Me.Button9.Visible = False
        '
        'Button8
        '
        Me.Button8.Appearance.Options.UseTextOptions = True
        Me.Button8.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button8.Location = New System.Drawing.Point(401, 83)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(131, 79)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Button8"
        Me.Button8.Visible = False
        '
        'Button7
        '
        Me.Button7.Appearance.Options.UseTextOptions = True
        Me.Button7.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button7.Location = New System.Drawing.Point(269, 83)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(131, 79)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Button7"
        Me.Button7.Visible = False
        '
        'Button6
        '
        Me.Button6.Appearance.Options.UseTextOptions = True
        Me.Button6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button6.Location = New System.Drawing.Point(137, 83)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(131, 79)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Button6"
        Me.Button6.Visible = False
        '
        'Button5
        '
        Me.Button5.Appearance.Options.UseTextOptions = True
        Me.Button5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button5.Location = New System.Drawing.Point(5, 83)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(131, 79)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Button5"
        Me.Button5.Visible = False
        '
        'Button4
        '
        Me.Button4.Appearance.Options.UseTextOptions = True
        Me.Button4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button4.Location = New System.Drawing.Point(401, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(131, 79)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Button4"
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.Appearance.Options.UseTextOptions = True
        Me.Button3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button3.Location = New System.Drawing.Point(269, 3)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(131, 79)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button3"
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Appearance.Options.UseTextOptions = True
        Me.Button2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button2.Location = New System.Drawing.Point(137, 3)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(131, 79)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Appearance.Options.UseTextOptions = True
        Me.Button1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button1.Location = New System.Drawing.Point(5, 3)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 79)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.Visible = False
        '
        'ButList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ButList"
        Me.Size = New System.Drawing.Size(537, 492)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Klavye, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Kapat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Saga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sola, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Sola As System.Windows.Forms.PictureBox
    Friend WithEvents Saga As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button18 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Kapat As System.Windows.Forms.PictureBox
    Friend WithEvents Sec As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents But_Keypad1 As TORREVIA.But_Keypad
    Friend WithEvents Klavye As System.Windows.Forms.PictureBox

End Class
