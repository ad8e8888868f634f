<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Firma_Subesi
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
        Me.Sec_Firma = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Sec_Sube = New System.Windows.Forms.ComboBox()
        Me.B_Tamam = New DevExpress.XtraEditors.SimpleButton()
        Me.B_Vazgec = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Firma"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Sec_Firma
        '
        Me.Sec_Firma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sec_Firma.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Sec_Firma.FormattingEnabled = True
        Me.Sec_Firma.Location = New System.Drawing.Point(77, 15)
        Me.Sec_Firma.Name = "Sec_Firma"
        Me.Sec_Firma.Size = New System.Drawing.Size(355, 26)
        Me.Sec_Firma.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 24)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Şube"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Sec_Sube
        '
        Me.Sec_Sube.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sec_Sube.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Sec_Sube.FormattingEnabled = True
        Me.Sec_Sube.Location = New System.Drawing.Point(77, 50)
        Me.Sec_Sube.Name = "Sec_Sube"
        Me.Sec_Sube.Size = New System.Drawing.Size(355, 26)
        Me.Sec_Sube.TabIndex = 1
        '
        'B_Tamam
        '
        Me.B_Tamam.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Tamam.Appearance.Options.UseForeColor = True
        Me.B_Tamam.Location = New System.Drawing.Point(276, 92)
        Me.B_Tamam.LookAndFeel.SkinName = "Lilian"
        Me.B_Tamam.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Tamam.Name = "B_Tamam"
        Me.B_Tamam.Size = New System.Drawing.Size(75, 33)
        Me.B_Tamam.TabIndex = 2
        Me.B_Tamam.Text = "&Tamam"
        '
        'B_Vazgec
        '
        Me.B_Vazgec.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Vazgec.Appearance.Options.UseForeColor = True
        Me.B_Vazgec.Location = New System.Drawing.Point(357, 92)
        Me.B_Vazgec.LookAndFeel.SkinName = "Lilian"
        Me.B_Vazgec.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Vazgec.Name = "B_Vazgec"
        Me.B_Vazgec.Size = New System.Drawing.Size(75, 33)
        Me.B_Vazgec.TabIndex = 3
        Me.B_Vazgec.Text = "&Vazgeç"
        '
        'Firma_Subesi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(444, 137)
        Me.Controls.Add(Me.B_Vazgec)
        Me.Controls.Add(Me.B_Tamam)
        Me.Controls.Add(Me.Sec_Sube)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Sec_Firma)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.RoyalBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Firma_Subesi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Firma / Şube Seçimi"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Sec_Firma As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Sec_Sube As System.Windows.Forms.ComboBox
    Friend WithEvents B_Tamam As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Vazgec As DevExpress.XtraEditors.SimpleButton
End Class
