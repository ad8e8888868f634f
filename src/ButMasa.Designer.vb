<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ButMasa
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Keypad1 = New keypad
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Klavye = New System.Windows.Forms.PictureBox
        Me.Kapat = New System.Windows.Forms.PictureBox
        Me.Saga = New System.Windows.Forms.PictureBox
        Me.Sola = New System.Windows.Forms.PictureBox
        Me.Sec = New System.Windows.Forms.PictureBox
        Me.Xp_buton36 = New TORREVIA.xp_buton
        Me.Xp_buton42 = New TORREVIA.xp_buton
        Me.Xp_buton41 = New TORREVIA.xp_buton
        Me.Xp_buton40 = New TORREVIA.xp_buton
        Me.Xp_buton39 = New TORREVIA.xp_buton
        Me.Xp_buton38 = New TORREVIA.xp_buton
        Me.Xp_buton37 = New TORREVIA.xp_buton
        Me.Xp_buton35 = New TORREVIA.xp_buton
        Me.Xp_buton34 = New TORREVIA.xp_buton
        Me.Xp_buton33 = New TORREVIA.xp_buton
        Me.Xp_buton32 = New TORREVIA.xp_buton
        Me.Xp_buton31 = New TORREVIA.xp_buton
        Me.Xp_buton30 = New TORREVIA.xp_buton
        Me.Xp_buton29 = New TORREVIA.xp_buton
        Me.Xp_buton28 = New TORREVIA.xp_buton
        Me.Xp_buton27 = New TORREVIA.xp_buton
        Me.Xp_buton26 = New TORREVIA.xp_buton
        Me.Xp_buton25 = New TORREVIA.xp_buton
        Me.Xp_buton24 = New TORREVIA.xp_buton
        Me.Xp_buton23 = New TORREVIA.xp_buton
        Me.Xp_buton22 = New TORREVIA.xp_buton
        Me.Xp_buton21 = New TORREVIA.xp_buton
        Me.Xp_buton20 = New TORREVIA.xp_buton
        Me.Xp_buton19 = New TORREVIA.xp_buton
        Me.Xp_buton18 = New TORREVIA.xp_buton
        Me.Xp_buton17 = New TORREVIA.xp_buton
        Me.Xp_buton16 = New TORREVIA.xp_buton
        Me.Xp_buton15 = New TORREVIA.xp_buton
        Me.Xp_buton14 = New TORREVIA.xp_buton
        Me.Xp_buton13 = New TORREVIA.xp_buton
        Me.Xp_buton12 = New TORREVIA.xp_buton
        Me.Xp_buton11 = New TORREVIA.xp_buton
        Me.Xp_buton10 = New TORREVIA.xp_buton
        Me.Xp_buton9 = New TORREVIA.xp_buton
        Me.Xp_buton8 = New TORREVIA.xp_buton
        Me.Xp_buton7 = New TORREVIA.xp_buton
        Me.Xp_buton6 = New TORREVIA.xp_buton
        Me.Xp_buton5 = New TORREVIA.xp_buton
        Me.Xp_buton4 = New TORREVIA.xp_buton
        Me.Xp_buton3 = New TORREVIA.xp_buton
        Me.Xp_buton2 = New TORREVIA.xp_buton
        Me.Xp_buton1 = New TORREVIA.xp_buton
        Me.GroupBox1.SuspendLayout()
        CType(Me.Klavye, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kapat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Saga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Keypad1)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(272, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(276, 394)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'Keypad1
        '
        Me.Keypad1.BackColor = System.Drawing.Color.White
        Me.Keypad1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Keypad1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Keypad1.Location = New System.Drawing.Point(14, 58)
        Me.Keypad1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Keypad1.Name = "Keypad1"
        Me.Keypad1.Size = New System.Drawing.Size(251, 324)
        Me.Keypad1.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(113, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(152, 26)
        Me.TextBox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Masa Kodu :"
        '
        'Klavye
        '
        Me.Klavye.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Klavye.Image = My.Resources.Resources.Charmap
        Me.Klavye.Location = New System.Drawing.Point(53, 399)
        Me.Klavye.Name = "Klavye"
        Me.Klavye.Size = New System.Drawing.Size(58, 50)
        Me.Klavye.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Klavye.TabIndex = 45
        Me.Klavye.TabStop = False
        '
        'Kapat
        '
        Me.Kapat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Kapat.BackgroundImage = My.Resources.Resources.dm3
        Me.Kapat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Kapat.Location = New System.Drawing.Point(3, 402)
        Me.Kapat.Name = "Kapat"
        Me.Kapat.Size = New System.Drawing.Size(44, 39)
        Me.Kapat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Kapat.TabIndex = 44
        Me.Kapat.TabStop = False
        '
        'Saga
        '
        Me.Saga.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Saga.BackgroundImage = My.Resources.Resources.sag
        Me.Saga.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Saga.Location = New System.Drawing.Point(221, 404)
        Me.Saga.Name = "Saga"
        Me.Saga.Size = New System.Drawing.Size(44, 38)
        Me.Saga.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Saga.TabIndex = 43
        Me.Saga.TabStop = False
        '
        'Sola
        '
        Me.Sola.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Sola.BackgroundImage = My.Resources.Resources.sol
        Me.Sola.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sola.Location = New System.Drawing.Point(172, 402)
        Me.Sola.Name = "Sola"
        Me.Sola.Size = New System.Drawing.Size(43, 38)
        Me.Sola.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Sola.TabIndex = 42
        Me.Sola.TabStop = False
        '
        'Sec
        '
        Me.Sec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Sec.BackgroundImage = My.Resources.Resources.dm4
        Me.Sec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sec.Location = New System.Drawing.Point(116, 404)
        Me.Sec.Name = "Sec"
        Me.Sec.Size = New System.Drawing.Size(43, 38)
        Me.Sec.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Sec.TabIndex = 47
        Me.Sec.TabStop = False
        '
        'Xp_buton36
        '
        Me.Xp_buton36.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton36.Location = New System.Drawing.Point(3, 313)
        Me.Xp_buton36.Name = "Xp_buton36"
        Me.Xp_buton36.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton36.TabIndex = 35
        '
        'Xp_buton42
        '
        Me.Xp_buton42.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton42.Location = New System.Drawing.Point(795, 313)
        Me.Xp_buton42.Name = "Xp_buton42"
        Me.Xp_buton42.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton42.TabIndex = 41
        '
        'Xp_buton41
        '
        Me.Xp_buton41.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton41.Location = New System.Drawing.Point(663, 313)
        Me.Xp_buton41.Name = "Xp_buton41"
        Me.Xp_buton41.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton41.TabIndex = 40
        '
        'Xp_buton40
        '
        Me.Xp_buton40.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton40.Location = New System.Drawing.Point(531, 313)
        Me.Xp_buton40.Name = "Xp_buton40"
        Me.Xp_buton40.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton40.TabIndex = 39
        '
        'Xp_buton39
        '
        Me.Xp_buton39.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton39.Location = New System.Drawing.Point(399, 313)
        Me.Xp_buton39.Name = "Xp_buton39"
        Me.Xp_buton39.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton39.TabIndex = 38
        '
        'Xp_buton38
        '
        Me.Xp_buton38.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton38.Location = New System.Drawing.Point(267, 313)
        Me.Xp_buton38.Name = "Xp_buton38"
        Me.Xp_buton38.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton38.TabIndex = 37
        '
        'Xp_buton37
        '
        Me.Xp_buton37.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton37.Location = New System.Drawing.Point(135, 313)
        Me.Xp_buton37.Name = "Xp_buton37"
        Me.Xp_buton37.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton37.TabIndex = 36
        '
        'Xp_buton35
        '
        Me.Xp_buton35.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton35.Location = New System.Drawing.Point(795, 251)
        Me.Xp_buton35.Name = "Xp_buton35"
        Me.Xp_buton35.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton35.TabIndex = 34
        '
        'Xp_buton34
        '
        Me.Xp_buton34.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton34.Location = New System.Drawing.Point(663, 251)
        Me.Xp_buton34.Name = "Xp_buton34"
        Me.Xp_buton34.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton34.TabIndex = 33
        '
        'Xp_buton33
        '
        Me.Xp_buton33.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton33.Location = New System.Drawing.Point(531, 251)
        Me.Xp_buton33.Name = "Xp_buton33"
        Me.Xp_buton33.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton33.TabIndex = 32
        '
        'Xp_buton32
        '
        Me.Xp_buton32.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton32.Location = New System.Drawing.Point(399, 251)
        Me.Xp_buton32.Name = "Xp_buton32"
        Me.Xp_buton32.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton32.TabIndex = 31
        '
        'Xp_buton31
        '
        Me.Xp_buton31.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton31.Location = New System.Drawing.Point(267, 251)
        Me.Xp_buton31.Name = "Xp_buton31"
        Me.Xp_buton31.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton31.TabIndex = 30
        '
        'Xp_buton30
        '
        Me.Xp_buton30.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton30.Location = New System.Drawing.Point(135, 251)
        Me.Xp_buton30.Name = "Xp_buton30"
        Me.Xp_buton30.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton30.TabIndex = 29
        '
        'Xp_buton29
        '
        Me.Xp_buton29.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton29.Location = New System.Drawing.Point(3, 251)
        Me.Xp_buton29.Name = "Xp_buton29"
        Me.Xp_buton29.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton29.TabIndex = 28
        '
        'Xp_buton28
        '
        Me.Xp_buton28.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton28.Location = New System.Drawing.Point(795, 189)
        Me.Xp_buton28.Name = "Xp_buton28"
        Me.Xp_buton28.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton28.TabIndex = 27
        '
        'Xp_buton27
        '
        Me.Xp_buton27.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton27.Location = New System.Drawing.Point(663, 189)
        Me.Xp_buton27.Name = "Xp_buton27"
        Me.Xp_buton27.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton27.TabIndex = 26
        '
        'Xp_buton26
        '
        Me.Xp_buton26.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton26.Location = New System.Drawing.Point(531, 189)
        Me.Xp_buton26.Name = "Xp_buton26"
        Me.Xp_buton26.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton26.TabIndex = 25
        '
        'Xp_buton25
        '
        Me.Xp_buton25.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton25.Location = New System.Drawing.Point(399, 189)
        Me.Xp_buton25.Name = "Xp_buton25"
        Me.Xp_buton25.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton25.TabIndex = 24
        '
        'Xp_buton24
        '
        Me.Xp_buton24.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton24.Location = New System.Drawing.Point(267, 189)
        Me.Xp_buton24.Name = "Xp_buton24"
        Me.Xp_buton24.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton24.TabIndex = 23
        '
        'Xp_buton23
        '
        Me.Xp_buton23.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton23.Location = New System.Drawing.Point(135, 189)
        Me.Xp_buton23.Name = "Xp_buton23"
        Me.Xp_buton23.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton23.TabIndex = 22
        '
        'Xp_buton22
        '
        Me.Xp_buton22.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton22.Location = New System.Drawing.Point(3, 189)
        Me.Xp_buton22.Name = "Xp_buton22"
        Me.Xp_buton22.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton22.TabIndex = 21
        '
        'Xp_buton21
        '
        Me.Xp_buton21.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton21.Location = New System.Drawing.Point(795, 127)
        Me.Xp_buton21.Name = "Xp_buton21"
        Me.Xp_buton21.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton21.TabIndex = 20
        '
        'Xp_buton20
        '
        Me.Xp_buton20.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton20.Location = New System.Drawing.Point(663, 127)
        Me.Xp_buton20.Name = "Xp_buton20"
        Me.Xp_buton20.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton20.TabIndex = 19
        '
        'Xp_buton19
        '
        Me.Xp_buton19.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton19.Location = New System.Drawing.Point(531, 127)
        Me.Xp_buton19.Name = "Xp_buton19"
        Me.Xp_buton19.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton19.TabIndex = 18
        '
        'Xp_buton18
        '
        Me.Xp_buton18.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton18.Location = New System.Drawing.Point(399, 127)
        Me.Xp_buton18.Name = "Xp_buton18"
        Me.Xp_buton18.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton18.TabIndex = 17
        '
        'Xp_buton17
        '
        Me.Xp_buton17.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton17.Location = New System.Drawing.Point(267, 127)
        Me.Xp_buton17.Name = "Xp_buton17"
        Me.Xp_buton17.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton17.TabIndex = 16
        '
        'Xp_buton16
        '
        Me.Xp_buton16.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton16.Location = New System.Drawing.Point(135, 127)
        Me.Xp_buton16.Name = "Xp_buton16"
        Me.Xp_buton16.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton16.TabIndex = 15
        '
        'Xp_buton15
        '
        Me.Xp_buton15.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton15.Location = New System.Drawing.Point(3, 127)
        Me.Xp_buton15.Name = "Xp_buton15"
        Me.Xp_buton15.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton15.TabIndex = 14
        '
        'Xp_buton14
        '
        Me.Xp_buton14.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton14.Location = New System.Drawing.Point(795, 65)
        Me.Xp_buton14.Name = "Xp_buton14"
        Me.Xp_buton14.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton14.TabIndex = 13
        '
        'Xp_buton13
        '
        Me.Xp_buton13.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton13.Location = New System.Drawing.Point(663, 65)
        Me.Xp_buton13.Name = "Xp_buton13"
        Me.Xp_buton13.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton13.TabIndex = 12
        '
        'Xp_buton12
        '
        Me.Xp_buton12.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton12.Location = New System.Drawing.Point(531, 65)
        Me.Xp_buton12.Name = "Xp_buton12"
        Me.Xp_buton12.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton12.TabIndex = 11
        '
        'Xp_buton11
        '
        Me.Xp_buton11.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton11.Location = New System.Drawing.Point(399, 65)
        Me.Xp_buton11.Name = "Xp_buton11"
        Me.Xp_buton11.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton11.TabIndex = 10
        '
        'Xp_buton10
        '
        Me.Xp_buton10.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton10.Location = New System.Drawing.Point(267, 65)
        Me.Xp_buton10.Name = "Xp_buton10"
        Me.Xp_buton10.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton10.TabIndex = 9
        '
        'Xp_buton9
        '
        Me.Xp_buton9.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton9.Location = New System.Drawing.Point(135, 65)
        Me.Xp_buton9.Name = "Xp_buton9"
        Me.Xp_buton9.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton9.TabIndex = 8
        '
        'Xp_buton8
        '
        Me.Xp_buton8.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton8.Location = New System.Drawing.Point(3, 65)
        Me.Xp_buton8.Name = "Xp_buton8"
        Me.Xp_buton8.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton8.TabIndex = 7
        '
        'Xp_buton7
        '
        Me.Xp_buton7.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton7.Location = New System.Drawing.Point(795, 3)
        Me.Xp_buton7.Name = "Xp_buton7"
        Me.Xp_buton7.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton7.TabIndex = 6
        '
        'Xp_buton6
        '
        Me.Xp_buton6.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton6.Location = New System.Drawing.Point(663, 3)
        Me.Xp_buton6.Name = "Xp_buton6"
        Me.Xp_buton6.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton6.TabIndex = 5
        '
        'Xp_buton5
        '
        Me.Xp_buton5.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton5.Location = New System.Drawing.Point(531, 3)
        Me.Xp_buton5.Name = "Xp_buton5"
        Me.Xp_buton5.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton5.TabIndex = 4
        '
        'Xp_buton4
        '
        Me.Xp_buton4.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton4.Location = New System.Drawing.Point(399, 3)
        Me.Xp_buton4.Name = "Xp_buton4"
        Me.Xp_buton4.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton4.TabIndex = 3
        '
        'Xp_buton3
        '
        Me.Xp_buton3.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton3.Location = New System.Drawing.Point(267, 3)
        Me.Xp_buton3.Name = "Xp_buton3"
        Me.Xp_buton3.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton3.TabIndex = 2
        '
        'Xp_buton2
        '
        Me.Xp_buton2.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton2.Location = New System.Drawing.Point(135, 3)
        Me.Xp_buton2.Name = "Xp_buton2"
        Me.Xp_buton2.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton2.TabIndex = 1
        '
        'Xp_buton1
        '
        Me.Xp_buton1.BackColor = System.Drawing.Color.Transparent
        Me.Xp_buton1.Location = New System.Drawing.Point(3, 3)
        Me.Xp_buton1.Name = "Xp_buton1"
        Me.Xp_buton1.Size = New System.Drawing.Size(131, 61)
        Me.Xp_buton1.TabIndex = 0
        '
        'ButMasa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Sec)
        Me.Controls.Add(Me.Klavye)
        Me.Controls.Add(Me.Kapat)
        Me.Controls.Add(Me.Saga)
        Me.Controls.Add(Me.Sola)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Xp_buton36)
        Me.Controls.Add(Me.Xp_buton42)
        Me.Controls.Add(Me.Xp_buton41)
        Me.Controls.Add(Me.Xp_buton40)
        Me.Controls.Add(Me.Xp_buton39)
        Me.Controls.Add(Me.Xp_buton38)
        Me.Controls.Add(Me.Xp_buton37)
        Me.Controls.Add(Me.Xp_buton35)
        Me.Controls.Add(Me.Xp_buton34)
        Me.Controls.Add(Me.Xp_buton33)
        Me.Controls.Add(Me.Xp_buton32)
        Me.Controls.Add(Me.Xp_buton31)
        Me.Controls.Add(Me.Xp_buton30)
        Me.Controls.Add(Me.Xp_buton29)
        Me.Controls.Add(Me.Xp_buton28)
        Me.Controls.Add(Me.Xp_buton27)
        Me.Controls.Add(Me.Xp_buton26)
        Me.Controls.Add(Me.Xp_buton25)
        Me.Controls.Add(Me.Xp_buton24)
        Me.Controls.Add(Me.Xp_buton23)
        Me.Controls.Add(Me.Xp_buton22)
        Me.Controls.Add(Me.Xp_buton21)
        Me.Controls.Add(Me.Xp_buton20)
        Me.Controls.Add(Me.Xp_buton19)
        Me.Controls.Add(Me.Xp_buton18)
        Me.Controls.Add(Me.Xp_buton17)
        Me.Controls.Add(Me.Xp_buton16)
        Me.Controls.Add(Me.Xp_buton15)
        Me.Controls.Add(Me.Xp_buton14)
        Me.Controls.Add(Me.Xp_buton13)
        Me.Controls.Add(Me.Xp_buton12)
        Me.Controls.Add(Me.Xp_buton11)
        Me.Controls.Add(Me.Xp_buton10)
        Me.Controls.Add(Me.Xp_buton9)
        Me.Controls.Add(Me.Xp_buton8)
        Me.Controls.Add(Me.Xp_buton7)
        Me.Controls.Add(Me.Xp_buton6)
        Me.Controls.Add(Me.Xp_buton5)
        Me.Controls.Add(Me.Xp_buton4)
        Me.Controls.Add(Me.Xp_buton3)
        Me.Controls.Add(Me.Xp_buton2)
        Me.Controls.Add(Me.Xp_buton1)
        Me.Name = "ButMasa"
        Me.Size = New System.Drawing.Size(929, 454)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Klavye, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Kapat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Saga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Xp_buton1 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton2 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton3 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton4 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton5 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton6 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton7 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton8 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton9 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton10 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton11 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton12 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton13 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton14 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton15 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton16 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton17 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton18 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton19 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton20 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton21 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton22 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton23 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton24 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton25 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton26 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton27 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton28 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton29 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton30 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton31 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton32 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton33 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton34 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton35 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton36 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton37 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton38 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton39 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton40 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton41 As TORREVIA.xp_buton
    Friend WithEvents Xp_buton42 As TORREVIA.xp_buton
    Friend WithEvents Saga As System.Windows.Forms.PictureBox
    Friend WithEvents Sola As System.Windows.Forms.PictureBox
    Friend WithEvents Kapat As System.Windows.Forms.PictureBox
    Friend WithEvents Klavye As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Keypad1 As TORREVIA.keypad
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Sec As System.Windows.Forms.PictureBox

End Class
