<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class keypad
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
        Me.Kapat_Link = New System.Windows.Forms.LinkLabel()
        Me.Button7 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Label()
        Me.Button0 = New System.Windows.Forms.Label()
        Me.ButtonNOKTA = New System.Windows.Forms.Label()
        Me.ButtonSIL = New System.Windows.Forms.Label()
        Me.LabelEKSI = New System.Windows.Forms.Label()
        Me.LabelARTI = New System.Windows.Forms.Label()
        Me.ButtonENTER = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Kapat_Link
        '
        Me.Kapat_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Kapat_Link.Location = New System.Drawing.Point(168, 2)
        Me.Kapat_Link.Name = "Kapat_Link"
        Me.Kapat_Link.Size = New System.Drawing.Size(78, 20)
        Me.Kapat_Link.TabIndex = 0
        Me.Kapat_Link.TabStop = True
        Me.Kapat_Link.Text = "Kapat"
        Me.Kapat_Link.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button7.Location = New System.Drawing.Point(4, 24)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(78, 56)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "7"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button8.Location = New System.Drawing.Point(86, 24)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(78, 56)
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "8"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button9.Location = New System.Drawing.Point(168, 24)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(78, 56)
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "9"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button4.Location = New System.Drawing.Point(4, 84)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 56)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "4"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button5.Location = New System.Drawing.Point(86, 84)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(78, 56)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "5"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button6.Location = New System.Drawing.Point(168, 84)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(78, 56)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "6"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button1.Location = New System.Drawing.Point(4, 144)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 56)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "1"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button2.Location = New System.Drawing.Point(86, 144)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(78, 56)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "2"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button3.Location = New System.Drawing.Point(168, 144)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(78, 56)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "3"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button0
        '
        Me.Button0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Button0.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button0.Location = New System.Drawing.Point(4, 204)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(78, 56)
        Me.Button0.TabIndex = 10
        Me.Button0.Text = "0"
        Me.Button0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonNOKTA
        '
        Me.ButtonNOKTA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonNOKTA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ButtonNOKTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonNOKTA.Location = New System.Drawing.Point(86, 204)
        Me.ButtonNOKTA.Name = "ButtonNOKTA"
        Me.ButtonNOKTA.Size = New System.Drawing.Size(78, 56)
        Me.ButtonNOKTA.TabIndex = 11
        Me.ButtonNOKTA.Text = "."
        Me.ButtonNOKTA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonSIL
        '
        Me.ButtonSIL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonSIL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ButtonSIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonSIL.Location = New System.Drawing.Point(168, 204)
        Me.ButtonSIL.Name = "ButtonSIL"
        Me.ButtonSIL.Size = New System.Drawing.Size(78, 56)
        Me.ButtonSIL.TabIndex = 12
        Me.ButtonSIL.Text = "Sil"
        Me.ButtonSIL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEKSI
        '
        Me.LabelEKSI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelEKSI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelEKSI.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LabelEKSI.Location = New System.Drawing.Point(4, 264)
        Me.LabelEKSI.Name = "LabelEKSI"
        Me.LabelEKSI.Size = New System.Drawing.Size(78, 56)
        Me.LabelEKSI.TabIndex = 13
        Me.LabelEKSI.Text = "-"
        Me.LabelEKSI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelARTI
        '
        Me.LabelARTI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelARTI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelARTI.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.LabelARTI.Location = New System.Drawing.Point(86, 264)
        Me.LabelARTI.Name = "LabelARTI"
        Me.LabelARTI.Size = New System.Drawing.Size(78, 56)
        Me.LabelARTI.TabIndex = 14
        Me.LabelARTI.Text = "+"
        Me.LabelARTI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonENTER
        '
        Me.ButtonENTER.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonENTER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ButtonENTER.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButtonENTER.Location = New System.Drawing.Point(168, 264)
        Me.ButtonENTER.Name = "ButtonENTER"
        Me.ButtonENTER.Size = New System.Drawing.Size(78, 56)
        Me.ButtonENTER.TabIndex = 15
        Me.ButtonENTER.Text = "Enter"
        Me.ButtonENTER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'keypad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Kapat_Link)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.ButtonNOKTA)
        Me.Controls.Add(Me.ButtonSIL)
        Me.Controls.Add(Me.LabelEKSI)
        Me.Controls.Add(Me.LabelARTI)
        Me.Controls.Add(Me.ButtonENTER)
        Me.Name = "keypad"
        Me.Size = New System.Drawing.Size(251, 324)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Kapat_Link As System.Windows.Forms.LinkLabel
    Friend WithEvents Button7 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Label
    Friend WithEvents Button0 As System.Windows.Forms.Label
    Friend WithEvents ButtonNOKTA As System.Windows.Forms.Label
    Friend WithEvents ButtonSIL As System.Windows.Forms.Label
    Friend WithEvents LabelEKSI As System.Windows.Forms.Label
    Friend WithEvents LabelARTI As System.Windows.Forms.Label
    Friend WithEvents ButtonENTER As System.Windows.Forms.Label
End Class
