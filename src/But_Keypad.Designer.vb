<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class But_Keypad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(But_Keypad))
        Me.Button1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Label()
        Me.Button0 = New System.Windows.Forms.Label()
        Me.ButtonQ = New System.Windows.Forms.Label()
        Me.ButtonW = New System.Windows.Forms.Label()
        Me.ButtonE = New System.Windows.Forms.Label()
        Me.ButtonR = New System.Windows.Forms.Label()
        Me.ButtonT = New System.Windows.Forms.Label()
        Me.ButtonY = New System.Windows.Forms.Label()
        Me.ButtonU = New System.Windows.Forms.Label()
        Me.ButtonI = New System.Windows.Forms.Label()
        Me.ButtonO = New System.Windows.Forms.Label()
        Me.ButtonP = New System.Windows.Forms.Label()
        Me.ButtonNG = New System.Windows.Forms.Label()
        Me.ButtonNU = New System.Windows.Forms.Label()
        Me.ButtonESC = New System.Windows.Forms.Label()
        Me.ButtonSIL = New System.Windows.Forms.Label()
        Me.ButtonA = New System.Windows.Forms.Label()
        Me.ButtonS = New System.Windows.Forms.Label()
        Me.ButtonD = New System.Windows.Forms.Label()
        Me.ButtonF = New System.Windows.Forms.Label()
        Me.ButtonG = New System.Windows.Forms.Label()
        Me.ButtonH = New System.Windows.Forms.Label()
        Me.ButtonJ = New System.Windows.Forms.Label()
        Me.ButtonK = New System.Windows.Forms.Label()
        Me.ButtonL = New System.Windows.Forms.Label()
        Me.ButtonNS = New System.Windows.Forms.Label()
        Me.ButtonNI = New System.Windows.Forms.Label()
        Me.ButtonVIRGUL = New System.Windows.Forms.Label()
        Me.ButtonENTER = New System.Windows.Forms.Label()
        Me.ButtonNOKTA = New System.Windows.Forms.Label()
        Me.ButtonNC = New System.Windows.Forms.Label()
        Me.ButtonNO = New System.Windows.Forms.Label()
        Me.ButtonM = New System.Windows.Forms.Label()
        Me.ButtonN = New System.Windows.Forms.Label()
        Me.ButtonB = New System.Windows.Forms.Label()
        Me.ButtonV = New System.Windows.Forms.Label()
        Me.ButtonC = New System.Windows.Forms.Label()
        Me.ButtonX = New System.Windows.Forms.Label()
        Me.ButtonZ = New System.Windows.Forms.Label()
        Me.ButtonSPACE = New System.Windows.Forms.Label()
        Me.ButtonZZ = New System.Windows.Forms.Label()
        Me.ButtonAA = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(53, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 42)
        Me.Button1.TabIndex = 53
        Me.Button1.Tag = "Label"
        Me.Button1.Text = "1"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(103, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(51, 42)
        Me.Button2.TabIndex = 1
        Me.Button2.Tag = "Label"
        Me.Button2.Text = "2"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(153, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(51, 42)
        Me.Button3.TabIndex = 2
        Me.Button3.Tag = "Label"
        Me.Button3.Text = "3"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(203, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(51, 42)
        Me.Button4.TabIndex = 3
        Me.Button4.Tag = "Label"
        Me.Button4.Text = "4"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(253, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(51, 42)
        Me.Button5.TabIndex = 4
        Me.Button5.Tag = "Label"
        Me.Button5.Text = "5"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(3, 45)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(51, 42)
        Me.Button6.TabIndex = 5
        Me.Button6.Tag = "Label"
        Me.Button6.Text = "6"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(53, 45)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(51, 42)
        Me.Button7.TabIndex = 6
        Me.Button7.Tag = "Label"
        Me.Button7.Text = "7"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(103, 45)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(51, 42)
        Me.Button8.TabIndex = 7
        Me.Button8.Tag = "Label"
        Me.Button8.Text = "8"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(153, 45)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(51, 42)
        Me.Button9.TabIndex = 8
        Me.Button9.Tag = "Label"
        Me.Button9.Text = "9"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button0
        '
        Me.Button0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button0.Image = CType(resources.GetObject("Button0.Image"), System.Drawing.Image)
        Me.Button0.Location = New System.Drawing.Point(203, 45)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(51, 42)
        Me.Button0.TabIndex = 9
        Me.Button0.Tag = "Label"
        Me.Button0.Text = "0"
        Me.Button0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonQ
        '
        Me.ButtonQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonQ.Image = CType(resources.GetObject("ButtonQ.Image"), System.Drawing.Image)
        Me.ButtonQ.Location = New System.Drawing.Point(3, 92)
        Me.ButtonQ.Name = "ButtonQ"
        Me.ButtonQ.Size = New System.Drawing.Size(51, 42)
        Me.ButtonQ.TabIndex = 10
        Me.ButtonQ.Tag = "Label"
        Me.ButtonQ.Text = "Q"
        Me.ButtonQ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonW
        '
        Me.ButtonW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonW.Image = CType(resources.GetObject("ButtonW.Image"), System.Drawing.Image)
        Me.ButtonW.Location = New System.Drawing.Point(53, 92)
        Me.ButtonW.Name = "ButtonW"
        Me.ButtonW.Size = New System.Drawing.Size(51, 42)
        Me.ButtonW.TabIndex = 11
        Me.ButtonW.Tag = "Label"
        Me.ButtonW.Text = "W"
        Me.ButtonW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonE
        '
        Me.ButtonE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonE.Image = CType(resources.GetObject("ButtonE.Image"), System.Drawing.Image)
        Me.ButtonE.Location = New System.Drawing.Point(103, 92)
        Me.ButtonE.Name = "ButtonE"
        Me.ButtonE.Size = New System.Drawing.Size(51, 42)
        Me.ButtonE.TabIndex = 12
        Me.ButtonE.Tag = "Label"
        Me.ButtonE.Text = "E"
        Me.ButtonE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonR
        '
        Me.ButtonR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonR.Image = CType(resources.GetObject("ButtonR.Image"), System.Drawing.Image)
        Me.ButtonR.Location = New System.Drawing.Point(153, 92)
        Me.ButtonR.Name = "ButtonR"
        Me.ButtonR.Size = New System.Drawing.Size(51, 42)
        Me.ButtonR.TabIndex = 13
        Me.ButtonR.Tag = "Label"
        Me.ButtonR.Text = "R"
        Me.ButtonR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonT
        '
        Me.ButtonT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonT.Image = CType(resources.GetObject("ButtonT.Image"), System.Drawing.Image)
        Me.ButtonT.Location = New System.Drawing.Point(203, 92)
        Me.ButtonT.Name = "ButtonT"
        Me.ButtonT.Size = New System.Drawing.Size(51, 42)
        Me.ButtonT.TabIndex = 14
        Me.ButtonT.Tag = "Label"
        Me.ButtonT.Text = "T"
        Me.ButtonT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonY
        '
        Me.ButtonY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonY.Image = CType(resources.GetObject("ButtonY.Image"), System.Drawing.Image)
        Me.ButtonY.Location = New System.Drawing.Point(253, 92)
        Me.ButtonY.Name = "ButtonY"
        Me.ButtonY.Size = New System.Drawing.Size(51, 42)
        Me.ButtonY.TabIndex = 15
        Me.ButtonY.Tag = "Label"
        Me.ButtonY.Text = "Y"
        Me.ButtonY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonU
        '
        Me.ButtonU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonU.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonU.Image = CType(resources.GetObject("ButtonU.Image"), System.Drawing.Image)
        Me.ButtonU.Location = New System.Drawing.Point(3, 133)
        Me.ButtonU.Name = "ButtonU"
        Me.ButtonU.Size = New System.Drawing.Size(51, 42)
        Me.ButtonU.TabIndex = 16
        Me.ButtonU.Tag = "Label"
        Me.ButtonU.Text = "U"
        Me.ButtonU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonI
        '
        Me.ButtonI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonI.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonI.Image = CType(resources.GetObject("ButtonI.Image"), System.Drawing.Image)
        Me.ButtonI.Location = New System.Drawing.Point(53, 133)
        Me.ButtonI.Name = "ButtonI"
        Me.ButtonI.Size = New System.Drawing.Size(51, 42)
        Me.ButtonI.TabIndex = 17
        Me.ButtonI.Tag = "Label"
        Me.ButtonI.Text = "I"
        Me.ButtonI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonO
        '
        Me.ButtonO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonO.Image = CType(resources.GetObject("ButtonO.Image"), System.Drawing.Image)
        Me.ButtonO.Location = New System.Drawing.Point(103, 133)
        Me.ButtonO.Name = "ButtonO"
        Me.ButtonO.Size = New System.Drawing.Size(51, 42)
        Me.ButtonO.TabIndex = 18
        Me.ButtonO.Tag = "Label"
        Me.ButtonO.Text = "O"
        Me.ButtonO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonP
        '
        Me.ButtonP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonP.Image = CType(resources.GetObject("ButtonP.Image"), System.Drawing.Image)
        Me.ButtonP.Location = New System.Drawing.Point(153, 133)
        Me.ButtonP.Name = "ButtonP"
        Me.ButtonP.Size = New System.Drawing.Size(51, 42)
        Me.ButtonP.TabIndex = 19
        Me.ButtonP.Tag = "Label"
        Me.ButtonP.Text = "P"
        Me.ButtonP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonNG
        '
        Me.ButtonNG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonNG.Image = CType(resources.GetObject("ButtonNG.Image"), System.Drawing.Image)
        Me.ButtonNG.Location = New System.Drawing.Point(203, 133)
        Me.ButtonNG.Name = "ButtonNG"
        Me.ButtonNG.Size = New System.Drawing.Size(51, 42)
        Me.ButtonNG.TabIndex = 20
        Me.ButtonNG.Tag = "Label"
        Me.ButtonNG.Text = "Ğ"
        Me.ButtonNG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonNU
        '
        Me.ButtonNU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNU.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonNU.Image = CType(resources.GetObject("ButtonNU.Image"), System.Drawing.Image)
        Me.ButtonNU.Location = New System.Drawing.Point(253, 133)
        Me.ButtonNU.Name = "ButtonNU"
        Me.ButtonNU.Size = New System.Drawing.Size(51, 42)
        Me.ButtonNU.TabIndex = 21
        Me.ButtonNU.Tag = "Label"
        Me.ButtonNU.Text = "Ü"
        Me.ButtonNU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonESC
        '
        Me.ButtonESC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonESC.Image = CType(resources.GetObject("ButtonESC.Image"), System.Drawing.Image)
        Me.ButtonESC.Location = New System.Drawing.Point(3, 3)
        Me.ButtonESC.Name = "ButtonESC"
        Me.ButtonESC.Size = New System.Drawing.Size(51, 42)
        Me.ButtonESC.TabIndex = 34
        Me.ButtonESC.Tag = "Label"
        Me.ButtonESC.Text = "ESC"
        Me.ButtonESC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonSIL
        '
        Me.ButtonSIL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonSIL.Image = CType(resources.GetObject("ButtonSIL.Image"), System.Drawing.Image)
        Me.ButtonSIL.Location = New System.Drawing.Point(253, 45)
        Me.ButtonSIL.Name = "ButtonSIL"
        Me.ButtonSIL.Size = New System.Drawing.Size(51, 42)
        Me.ButtonSIL.TabIndex = 35
        Me.ButtonSIL.Tag = "Label"
        Me.ButtonSIL.Text = "<<"
        Me.ButtonSIL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonA
        '
        Me.ButtonA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonA.Image = CType(resources.GetObject("ButtonA.Image"), System.Drawing.Image)
        Me.ButtonA.Location = New System.Drawing.Point(3, 175)
        Me.ButtonA.Name = "ButtonA"
        Me.ButtonA.Size = New System.Drawing.Size(51, 42)
        Me.ButtonA.TabIndex = 22
        Me.ButtonA.Tag = "Label"
        Me.ButtonA.Text = "A"
        Me.ButtonA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonS
        '
        Me.ButtonS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonS.Image = CType(resources.GetObject("ButtonS.Image"), System.Drawing.Image)
        Me.ButtonS.Location = New System.Drawing.Point(53, 175)
        Me.ButtonS.Name = "ButtonS"
        Me.ButtonS.Size = New System.Drawing.Size(51, 42)
        Me.ButtonS.TabIndex = 23
        Me.ButtonS.Tag = "Label"
        Me.ButtonS.Text = "S"
        Me.ButtonS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonD
        '
        Me.ButtonD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonD.Image = CType(resources.GetObject("ButtonD.Image"), System.Drawing.Image)
        Me.ButtonD.Location = New System.Drawing.Point(103, 175)
        Me.ButtonD.Name = "ButtonD"
        Me.ButtonD.Size = New System.Drawing.Size(51, 42)
        Me.ButtonD.TabIndex = 24
        Me.ButtonD.Tag = "Label"
        Me.ButtonD.Text = "D"
        Me.ButtonD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonF
        '
        Me.ButtonF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonF.Image = CType(resources.GetObject("ButtonF.Image"), System.Drawing.Image)
        Me.ButtonF.Location = New System.Drawing.Point(153, 175)
        Me.ButtonF.Name = "ButtonF"
        Me.ButtonF.Size = New System.Drawing.Size(51, 42)
        Me.ButtonF.TabIndex = 25
        Me.ButtonF.Tag = "Label"
        Me.ButtonF.Text = "F"
        Me.ButtonF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonG
        '
        Me.ButtonG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonG.Image = CType(resources.GetObject("ButtonG.Image"), System.Drawing.Image)
        Me.ButtonG.Location = New System.Drawing.Point(203, 175)
        Me.ButtonG.Name = "ButtonG"
        Me.ButtonG.Size = New System.Drawing.Size(51, 42)
        Me.ButtonG.TabIndex = 26
        Me.ButtonG.Tag = "Label"
        Me.ButtonG.Text = "G"
        Me.ButtonG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonH
        '
        Me.ButtonH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonH.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonH.Image = CType(resources.GetObject("ButtonH.Image"), System.Drawing.Image)
        Me.ButtonH.Location = New System.Drawing.Point(253, 175)
        Me.ButtonH.Name = "ButtonH"
        Me.ButtonH.Size = New System.Drawing.Size(51, 42)
        Me.ButtonH.TabIndex = 27
        Me.ButtonH.Tag = "Label"
        Me.ButtonH.Text = "H"
        Me.ButtonH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonJ
        '
        Me.ButtonJ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonJ.Image = CType(resources.GetObject("ButtonJ.Image"), System.Drawing.Image)
        Me.ButtonJ.Location = New System.Drawing.Point(3, 217)
        Me.ButtonJ.Name = "ButtonJ"
        Me.ButtonJ.Size = New System.Drawing.Size(51, 42)
        Me.ButtonJ.TabIndex = 28
        Me.ButtonJ.Tag = "Label"
        Me.ButtonJ.Text = "J"
        Me.ButtonJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonK
        '
        Me.ButtonK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonK.Image = CType(resources.GetObject("ButtonK.Image"), System.Drawing.Image)
        Me.ButtonK.Location = New System.Drawing.Point(53, 217)
        Me.ButtonK.Name = "ButtonK"
        Me.ButtonK.Size = New System.Drawing.Size(51, 42)
        Me.ButtonK.TabIndex = 29
        Me.ButtonK.Tag = "Label"
        Me.ButtonK.Text = "K"
        Me.ButtonK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonL
        '
        Me.ButtonL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonL.Image = CType(resources.GetObject("ButtonL.Image"), System.Drawing.Image)
        Me.ButtonL.Location = New System.Drawing.Point(103, 217)
        Me.ButtonL.Name = "ButtonL"
        Me.ButtonL.Size = New System.Drawing.Size(51, 42)
        Me.ButtonL.TabIndex = 30
        Me.ButtonL.Tag = "Label"
        Me.ButtonL.Text = "L"
        Me.ButtonL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonNS
        '
        Me.ButtonNS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonNS.Image = CType(resources.GetObject("ButtonNS.Image"), System.Drawing.Image)
        Me.ButtonNS.Location = New System.Drawing.Point(153, 217)
        Me.ButtonNS.Name = "ButtonNS"
        Me.ButtonNS.Size = New System.Drawing.Size(51, 42)
        Me.ButtonNS.TabIndex = 31
        Me.ButtonNS.Tag = "Label"
        Me.ButtonNS.Text = "Ş"
        Me.ButtonNS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonNI
        '
        Me.ButtonNI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNI.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonNI.Image = CType(resources.GetObject("ButtonNI.Image"), System.Drawing.Image)
        Me.ButtonNI.Location = New System.Drawing.Point(203, 217)
        Me.ButtonNI.Name = "ButtonNI"
        Me.ButtonNI.Size = New System.Drawing.Size(51, 42)
        Me.ButtonNI.TabIndex = 32
        Me.ButtonNI.Tag = "Label"
        Me.ButtonNI.Text = "İ"
        Me.ButtonNI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonVIRGUL
        '
        Me.ButtonVIRGUL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonVIRGUL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonVIRGUL.Image = CType(resources.GetObject("ButtonVIRGUL.Image"), System.Drawing.Image)
        Me.ButtonVIRGUL.Location = New System.Drawing.Point(253, 217)
        Me.ButtonVIRGUL.Name = "ButtonVIRGUL"
        Me.ButtonVIRGUL.Size = New System.Drawing.Size(51, 42)
        Me.ButtonVIRGUL.TabIndex = 33
        Me.ButtonVIRGUL.Tag = "Label"
        Me.ButtonVIRGUL.Text = ","
        Me.ButtonVIRGUL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonENTER
        '
        Me.ButtonENTER.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonENTER.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonENTER.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonENTER.ForeColor = System.Drawing.Color.White
        Me.ButtonENTER.Location = New System.Drawing.Point(203, 301)
        Me.ButtonENTER.Name = "ButtonENTER"
        Me.ButtonENTER.Size = New System.Drawing.Size(101, 42)
        Me.ButtonENTER.TabIndex = 46
        Me.ButtonENTER.Text = "ENTER"
        Me.ButtonENTER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonNOKTA
        '
        Me.ButtonNOKTA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNOKTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonNOKTA.Image = CType(resources.GetObject("ButtonNOKTA.Image"), System.Drawing.Image)
        Me.ButtonNOKTA.Location = New System.Drawing.Point(153, 301)
        Me.ButtonNOKTA.Name = "ButtonNOKTA"
        Me.ButtonNOKTA.Size = New System.Drawing.Size(51, 42)
        Me.ButtonNOKTA.TabIndex = 45
        Me.ButtonNOKTA.Tag = "Label"
        Me.ButtonNOKTA.Text = "."
        Me.ButtonNOKTA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonNC
        '
        Me.ButtonNC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonNC.Image = CType(resources.GetObject("ButtonNC.Image"), System.Drawing.Image)
        Me.ButtonNC.Location = New System.Drawing.Point(103, 301)
        Me.ButtonNC.Name = "ButtonNC"
        Me.ButtonNC.Size = New System.Drawing.Size(51, 42)
        Me.ButtonNC.TabIndex = 44
        Me.ButtonNC.Tag = "Label"
        Me.ButtonNC.Text = "Ç"
        Me.ButtonNC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonNO
        '
        Me.ButtonNO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonNO.Image = CType(resources.GetObject("ButtonNO.Image"), System.Drawing.Image)
        Me.ButtonNO.Location = New System.Drawing.Point(53, 301)
        Me.ButtonNO.Name = "ButtonNO"
        Me.ButtonNO.Size = New System.Drawing.Size(51, 42)
        Me.ButtonNO.TabIndex = 43
        Me.ButtonNO.Tag = "Label"
        Me.ButtonNO.Text = "Ö"
        Me.ButtonNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonM
        '
        Me.ButtonM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonM.Image = CType(resources.GetObject("ButtonM.Image"), System.Drawing.Image)
        Me.ButtonM.Location = New System.Drawing.Point(3, 301)
        Me.ButtonM.Name = "ButtonM"
        Me.ButtonM.Size = New System.Drawing.Size(51, 42)
        Me.ButtonM.TabIndex = 42
        Me.ButtonM.Tag = "Label"
        Me.ButtonM.Text = "M"
        Me.ButtonM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonN
        '
        Me.ButtonN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonN.Image = CType(resources.GetObject("ButtonN.Image"), System.Drawing.Image)
        Me.ButtonN.Location = New System.Drawing.Point(253, 259)
        Me.ButtonN.Name = "ButtonN"
        Me.ButtonN.Size = New System.Drawing.Size(51, 42)
        Me.ButtonN.TabIndex = 41
        Me.ButtonN.Tag = "Label"
        Me.ButtonN.Text = "N"
        Me.ButtonN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonB
        '
        Me.ButtonB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonB.Image = CType(resources.GetObject("ButtonB.Image"), System.Drawing.Image)
        Me.ButtonB.Location = New System.Drawing.Point(203, 259)
        Me.ButtonB.Name = "ButtonB"
        Me.ButtonB.Size = New System.Drawing.Size(51, 42)
        Me.ButtonB.TabIndex = 40
        Me.ButtonB.Tag = "Label"
        Me.ButtonB.Text = "B"
        Me.ButtonB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonV
        '
        Me.ButtonV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonV.Image = CType(resources.GetObject("ButtonV.Image"), System.Drawing.Image)
        Me.ButtonV.Location = New System.Drawing.Point(153, 259)
        Me.ButtonV.Name = "ButtonV"
        Me.ButtonV.Size = New System.Drawing.Size(51, 42)
        Me.ButtonV.TabIndex = 39
        Me.ButtonV.Tag = "Label"
        Me.ButtonV.Text = "V"
        Me.ButtonV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonC
        '
        Me.ButtonC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonC.Image = CType(resources.GetObject("ButtonC.Image"), System.Drawing.Image)
        Me.ButtonC.Location = New System.Drawing.Point(103, 259)
        Me.ButtonC.Name = "ButtonC"
        Me.ButtonC.Size = New System.Drawing.Size(51, 42)
        Me.ButtonC.TabIndex = 38
        Me.ButtonC.Tag = "Label"
        Me.ButtonC.Text = "C"
        Me.ButtonC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonX
        '
        Me.ButtonX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonX.Image = CType(resources.GetObject("ButtonX.Image"), System.Drawing.Image)
        Me.ButtonX.Location = New System.Drawing.Point(53, 259)
        Me.ButtonX.Name = "ButtonX"
        Me.ButtonX.Size = New System.Drawing.Size(51, 42)
        Me.ButtonX.TabIndex = 37
        Me.ButtonX.Tag = "Label"
        Me.ButtonX.Text = "X"
        Me.ButtonX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonZ
        '
        Me.ButtonZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonZ.Image = CType(resources.GetObject("ButtonZ.Image"), System.Drawing.Image)
        Me.ButtonZ.Location = New System.Drawing.Point(3, 259)
        Me.ButtonZ.Name = "ButtonZ"
        Me.ButtonZ.Size = New System.Drawing.Size(51, 42)
        Me.ButtonZ.TabIndex = 36
        Me.ButtonZ.Tag = "Label"
        Me.ButtonZ.Text = "Z"
        Me.ButtonZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonSPACE
        '
        Me.ButtonSPACE.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonSPACE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSPACE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonSPACE.ForeColor = System.Drawing.Color.White
        Me.ButtonSPACE.Location = New System.Drawing.Point(3, 348)
        Me.ButtonSPACE.Name = "ButtonSPACE"
        Me.ButtonSPACE.Size = New System.Drawing.Size(201, 42)
        Me.ButtonSPACE.TabIndex = 47
        Me.ButtonSPACE.Text = "BOŞLUK"
        Me.ButtonSPACE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonZZ
        '
        Me.ButtonZZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonZZ.Image = CType(resources.GetObject("ButtonZZ.Image"), System.Drawing.Image)
        Me.ButtonZZ.Location = New System.Drawing.Point(203, 348)
        Me.ButtonZZ.Name = "ButtonZZ"
        Me.ButtonZZ.Size = New System.Drawing.Size(51, 42)
        Me.ButtonZZ.TabIndex = 48
        Me.ButtonZZ.Tag = "Label"
        Me.ButtonZZ.Text = " ZZ"
        Me.ButtonZZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonAA
        '
        Me.ButtonAA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonAA.Image = CType(resources.GetObject("ButtonAA.Image"), System.Drawing.Image)
        Me.ButtonAA.Location = New System.Drawing.Point(253, 348)
        Me.ButtonAA.Name = "ButtonAA"
        Me.ButtonAA.Size = New System.Drawing.Size(51, 42)
        Me.ButtonAA.TabIndex = 49
        Me.ButtonAA.Tag = "Label"
        Me.ButtonAA.Text = "aa"
        Me.ButtonAA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.dm2
        Me.PictureBox2.Location = New System.Drawing.Point(132, 472)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(102, 90)
        Me.PictureBox2.TabIndex = 51
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.dm1
        Me.PictureBox1.Location = New System.Drawing.Point(15, 472)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(102, 90)
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        '
        'But_Keypad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonAA)
        Me.Controls.Add(Me.ButtonZZ)
        Me.Controls.Add(Me.ButtonSPACE)
        Me.Controls.Add(Me.ButtonENTER)
        Me.Controls.Add(Me.ButtonNOKTA)
        Me.Controls.Add(Me.ButtonNC)
        Me.Controls.Add(Me.ButtonNO)
        Me.Controls.Add(Me.ButtonM)
        Me.Controls.Add(Me.ButtonN)
        Me.Controls.Add(Me.ButtonB)
        Me.Controls.Add(Me.ButtonV)
        Me.Controls.Add(Me.ButtonC)
        Me.Controls.Add(Me.ButtonX)
        Me.Controls.Add(Me.ButtonZ)
        Me.Controls.Add(Me.ButtonSIL)
        Me.Controls.Add(Me.ButtonESC)
        Me.Controls.Add(Me.ButtonVIRGUL)
        Me.Controls.Add(Me.ButtonNI)
        Me.Controls.Add(Me.ButtonNS)
        Me.Controls.Add(Me.ButtonL)
        Me.Controls.Add(Me.ButtonK)
        Me.Controls.Add(Me.ButtonJ)
        Me.Controls.Add(Me.ButtonH)
        Me.Controls.Add(Me.ButtonG)
        Me.Controls.Add(Me.ButtonF)
        Me.Controls.Add(Me.ButtonD)
        Me.Controls.Add(Me.ButtonS)
        Me.Controls.Add(Me.ButtonA)
        Me.Controls.Add(Me.ButtonNU)
        Me.Controls.Add(Me.ButtonNG)
        Me.Controls.Add(Me.ButtonP)
        Me.Controls.Add(Me.ButtonO)
        Me.Controls.Add(Me.ButtonI)
        Me.Controls.Add(Me.ButtonU)
        Me.Controls.Add(Me.ButtonY)
        Me.Controls.Add(Me.ButtonT)
        Me.Controls.Add(Me.ButtonR)
        Me.Controls.Add(Me.ButtonE)
        Me.Controls.Add(Me.ButtonW)
        Me.Controls.Add(Me.ButtonQ)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "But_Keypad"
        Me.Size = New System.Drawing.Size(307, 395)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Label
    Friend WithEvents Button0 As System.Windows.Forms.Label
    Friend WithEvents ButtonQ As System.Windows.Forms.Label
    Friend WithEvents ButtonW As System.Windows.Forms.Label
    Friend WithEvents ButtonE As System.Windows.Forms.Label
    Friend WithEvents ButtonR As System.Windows.Forms.Label
    Friend WithEvents ButtonT As System.Windows.Forms.Label
    Friend WithEvents ButtonY As System.Windows.Forms.Label
    Friend WithEvents ButtonU As System.Windows.Forms.Label
    Friend WithEvents ButtonI As System.Windows.Forms.Label
    Friend WithEvents ButtonO As System.Windows.Forms.Label
    Friend WithEvents ButtonP As System.Windows.Forms.Label
    Friend WithEvents ButtonNG As System.Windows.Forms.Label
    Friend WithEvents ButtonNU As System.Windows.Forms.Label
    Friend WithEvents ButtonESC As System.Windows.Forms.Label
    Friend WithEvents ButtonSIL As System.Windows.Forms.Label
    Friend WithEvents ButtonA As System.Windows.Forms.Label
    Friend WithEvents ButtonS As System.Windows.Forms.Label
    Friend WithEvents ButtonD As System.Windows.Forms.Label
    Friend WithEvents ButtonF As System.Windows.Forms.Label
    Friend WithEvents ButtonG As System.Windows.Forms.Label
    Friend WithEvents ButtonH As System.Windows.Forms.Label
    Friend WithEvents ButtonJ As System.Windows.Forms.Label
    Friend WithEvents ButtonK As System.Windows.Forms.Label
    Friend WithEvents ButtonL As System.Windows.Forms.Label
    Friend WithEvents ButtonNS As System.Windows.Forms.Label
    Friend WithEvents ButtonNI As System.Windows.Forms.Label
    Friend WithEvents ButtonVIRGUL As System.Windows.Forms.Label
    Friend WithEvents ButtonENTER As System.Windows.Forms.Label
    Friend WithEvents ButtonNOKTA As System.Windows.Forms.Label
    Friend WithEvents ButtonNC As System.Windows.Forms.Label
    Friend WithEvents ButtonNO As System.Windows.Forms.Label
    Friend WithEvents ButtonM As System.Windows.Forms.Label
    Friend WithEvents ButtonN As System.Windows.Forms.Label
    Friend WithEvents ButtonB As System.Windows.Forms.Label
    Friend WithEvents ButtonV As System.Windows.Forms.Label
    Friend WithEvents ButtonC As System.Windows.Forms.Label
    Friend WithEvents ButtonX As System.Windows.Forms.Label
    Friend WithEvents ButtonZ As System.Windows.Forms.Label
    Friend WithEvents ButtonSPACE As System.Windows.Forms.Label
    Friend WithEvents ButtonZZ As System.Windows.Forms.Label
    Friend WithEvents ButtonAA As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
