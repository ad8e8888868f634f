<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ButPan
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
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.G3 = New System.Windows.Forms.Label()
        Me.G2 = New System.Windows.Forms.Label()
        Me.G1 = New System.Windows.Forms.Label()
        Me.G0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Saga = New System.Windows.Forms.PictureBox()
        Me.Sola = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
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
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Saga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sola, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        'Panel1
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.G3)
        Me.Panel1.Controls.Add(Me.G2)
        Me.Panel1.Controls.Add(Me.G1)
        Me.Panel1.Controls.Add(Me.G0)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Saga)
        Me.Panel1.Controls.Add(Me.Sola)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(537, 38)
        Me.Panel1.TabIndex = 0
        'PictureBox4
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.yuk
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(41, 1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        'G3
        Me.G3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.G3.Location = New System.Drawing.Point(419, 3)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(22, 31)
        Me.G3.TabIndex = 7
        Me.G3.Text = "..."
        Me.G3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.G3.Visible = False
        'G2
        Me.G2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.G2.Location = New System.Drawing.Point(399, 3)
        Me.G2.Name = "G2"
        Me.G2.Size = New System.Drawing.Size(16, 31)
        Me.G2.TabIndex = 6
        Me.G2.Text = "..."
        Me.G2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.G2.Visible = False
        'G1
        Me.G1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.G1.Location = New System.Drawing.Point(378, 3)
        Me.G1.Name = "G1"
        Me.G1.Size = New System.Drawing.Size(18, 31)
        Me.G1.TabIndex = 5
        Me.G1.Text = "..."
        Me.G1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.G1.Visible = False
        'G0
        Me.G0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.G0.Location = New System.Drawing.Point(358, 3)
        Me.G0.Name = "G0"
        Me.G0.Size = New System.Drawing.Size(17, 31)
        Me.G0.TabIndex = 4
        Me.G0.Text = "..."
        Me.G0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.G0.Visible = False
        'Label1
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(88, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(355, 33)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "..."
        'PictureBox3
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.yyuk
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(39, 35)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        'Saga
        Me.Saga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Saga.BackgroundImage = My.Resources.Resources.sag
        Me.Saga.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Saga.Location = New System.Drawing.Point(492, -1)
        Me.Saga.Name = "Saga"
        Me.Saga.Size = New System.Drawing.Size(44, 38)
        Me.Saga.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Saga.TabIndex = 1
        Me.Saga.TabStop = False
        Me.Saga.Visible = False
        'Sola
        Me.Sola.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sola.BackgroundImage = My.Resources.Resources.sol
        Me.Sola.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sola.Location = New System.Drawing.Point(448, -1)
        Me.Sola.Name = "Sola"
        Me.Sola.Size = New System.Drawing.Size(43, 38)
        Me.Sola.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Sola.TabIndex = 0
        Me.Sola.TabStop = False
        Me.Sola.Visible = False
        'Panel3
        Me.Panel3.AutoScroll = True
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.Panel3.Location = New System.Drawing.Point(0, 38)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(537, 406)
        Me.Panel3.TabIndex = 3
        'Button20
        Me.Button20.Appearance.Options.UseTextOptions = True
        Me.Button20.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button20.Location = New System.Drawing.Point(401, 323)
        Me.Button20.LookAndFeel.SkinName = "Lilian"
        Me.Button20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(131, 79)
        Me.Button20.TabIndex = 19
        Me.Button20.Text = "Button20"
        Me.Button20.Visible = False
        'Button19
        Me.Button19.Appearance.Options.UseTextOptions = True
        Me.Button19.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button19.Location = New System.Drawing.Point(269, 323)
        Me.Button19.LookAndFeel.SkinName = "Lilian"
        Me.Button19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(131, 79)
        Me.Button19.TabIndex = 18
        Me.Button19.Text = "Button19"
        Me.Button19.Visible = False
        'Button18
        Me.Button18.Appearance.Options.UseTextOptions = True
        Me.Button18.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button18.Location = New System.Drawing.Point(137, 323)
        Me.Button18.LookAndFeel.SkinName = "Lilian"
        Me.Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(131, 79)
        Me.Button18.TabIndex = 17
        Me.Button18.Text = "Button18"
        Me.Button18.Visible = False
        'Button17
        Me.Button17.Appearance.Options.UseTextOptions = True
        Me.Button17.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button17.Location = New System.Drawing.Point(5, 323)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(131, 79)
        Me.Button17.TabIndex = 16
        Me.Button17.Text = "Button17"
        Me.Button17.Visible = False
        'Button16
        Me.Button16.Appearance.Options.UseTextOptions = True
        Me.Button16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button16.Location = New System.Drawing.Point(401, 243)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(131, 79)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "Button16"
        Me.Button16.Visible = False
        'Button15
        Me.Button15.Appearance.Options.UseTextOptions = True
        Me.Button15.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button15.Location = New System.Drawing.Point(269, 243)
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(131, 79)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "Button15"
        Me.Button15.Visible = False
        'Button14
        Me.Button14.Appearance.Options.UseTextOptions = True
        Me.Button14.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button14.Location = New System.Drawing.Point(137, 243)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(131, 79)
        Me.Button14.TabIndex = 13
        Me.Button14.Text = "Button14"
        Me.Button14.Visible = False
        'Button13
        Me.Button13.Appearance.Options.UseTextOptions = True
        Me.Button13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button13.Location = New System.Drawing.Point(5, 243)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(131, 79)
        Me.Button13.TabIndex = 12
        Me.Button13.Text = "Button13"
        Me.Button13.Visible = False
        'Button12
        Me.Button12.Appearance.Options.UseTextOptions = True
        Me.Button12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button12.Location = New System.Drawing.Point(401, 163)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(131, 79)
        Me.Button12.TabIndex = 11
        Me.Button12.Text = "Button12"
        Me.Button12.Visible = False
        'Button11
        Me.Button11.Appearance.Options.UseTextOptions = True
        Me.Button11.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button11.Location = New System.Drawing.Point(269, 163)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(131, 79)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "Button11"
        Me.Button11.Visible = False
        'Button10
        Me.Button10.Appearance.Options.UseTextOptions = True
        Me.Button10.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button10.Location = New System.Drawing.Point(137, 163)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(131, 79)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "Button10"
        Me.Button10.Visible = False
        'Button9
        Me.Button9.Appearance.Options.UseTextOptions = True
        Me.Button9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button9.Location = New System.Drawing.Point(5, 163)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(131, 79)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Button9"
        Me.Button9.Visible = False
        'Button8
        Me.Button8.Appearance.Options.UseTextOptions = True
        Me.Button8.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button8.Location = New System.Drawing.Point(401, 83)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(131, 79)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Button8"
        Me.Button8.Visible = False
        'Button7
        Me.Button7.Appearance.Options.UseTextOptions = True
        Me.Button7.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button7.Location = New System.Drawing.Point(269, 83)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(131, 79)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Button7"
        Me.Button7.Visible = False
        'Button6
        Me.Button6.Appearance.Options.UseTextOptions = True
        Me.Button6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button6.Location = New System.Drawing.Point(137, 83)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(131, 79)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Button6"
        Me.Button6.Visible = False
        'Button5
        Me.Button5.Appearance.Options.UseTextOptions = True
        Me.Button5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button5.Location = New System.Drawing.Point(5, 83)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(131, 79)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Button5"
        Me.Button5.Visible = False
        'Button4
        Me.Button4.Appearance.Options.UseTextOptions = True
        Me.Button4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button4.Location = New System.Drawing.Point(401, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(131, 79)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Button4"
        Me.Button4.Visible = False
        'Button3
        Me.Button3.Appearance.Options.UseTextOptions = True
        Me.Button3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button3.Location = New System.Drawing.Point(269, 3)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(131, 79)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button3"
        Me.Button3.Visible = False
        'Button2
        Me.Button2.Appearance.Options.UseTextOptions = True
        Me.Button2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button2.Location = New System.Drawing.Point(137, 3)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(131, 79)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.Visible = False
        'Button1
        Me.Button1.Appearance.Options.UseTextOptions = True
        Me.Button1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.Button1.Location = New System.Drawing.Point(5, 3)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 79)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.Visible = False
        'ButPan
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ButPan"
        Me.Size = New System.Drawing.Size(537, 444)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Saga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sola, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Sola As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents G0 As System.Windows.Forms.Label
    Friend WithEvents G3 As System.Windows.Forms.Label
    Friend WithEvents G2 As System.Windows.Forms.Label
    Friend WithEvents G1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox

End Class
