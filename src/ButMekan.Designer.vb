<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ButMekan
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
        Me.sola = New DevExpress.XtraEditors.SimpleButton()
        Me.saga = New DevExpress.XtraEditors.SimpleButton()
        Me.ME6 = New DevExpress.XtraEditors.SimpleButton()
        Me.ME5 = New DevExpress.XtraEditors.SimpleButton()
        Me.ME4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ME3 = New DevExpress.XtraEditors.SimpleButton()
        Me.ME2 = New DevExpress.XtraEditors.SimpleButton()
        Me.ME1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'sola
        '
        Me.sola.Location = New System.Drawing.Point(605, 27)
        Me.sola.LookAndFeel.SkinName = "Lilian"
        Me.sola.LookAndFeel.UseDefaultLookAndFeel = False
        Me.sola.Name = "sola"
        Me.sola.Size = New System.Drawing.Size(65, 27)
        Me.sola.TabIndex = 60
        Me.sola.Text = "<<"
        Me.sola.Visible = False
        '
        'saga
        '
        Me.saga.Location = New System.Drawing.Point(605, 0)
        Me.saga.LookAndFeel.SkinName = "Lilian"
        Me.saga.LookAndFeel.UseDefaultLookAndFeel = False
        Me.saga.Name = "saga"
        Me.saga.Size = New System.Drawing.Size(65, 27)
        Me.saga.TabIndex = 59
        Me.saga.Text = ">>"
        Me.saga.Visible = False
        '
        'ME6
        '
        Me.ME6.Appearance.Options.UseTextOptions = True
        Me.ME6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ME6.Location = New System.Drawing.Point(505, 0)
        Me.ME6.LookAndFeel.SkinName = "Lilian"
        Me.ME6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ME6.Name = "ME6"
        Me.ME6.Size = New System.Drawing.Size(98, 38)
        Me.ME6.TabIndex = 58
        Me.ME6.Text = "..."
        '
        'ME5
        '
        Me.ME5.Appearance.Options.UseTextOptions = True
        Me.ME5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ME5.Location = New System.Drawing.Point(405, 0)
        Me.ME5.LookAndFeel.SkinName = "Lilian"
        Me.ME5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ME5.Name = "ME5"
        Me.ME5.Size = New System.Drawing.Size(98, 38)
        Me.ME5.TabIndex = 57
        Me.ME5.Text = "..."
        '
        'ME4
        '
        Me.ME4.Appearance.Options.UseTextOptions = True
        Me.ME4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ME4.Location = New System.Drawing.Point(305, 0)
        Me.ME4.LookAndFeel.SkinName = "Lilian"
        Me.ME4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ME4.Name = "ME4"
        Me.ME4.Size = New System.Drawing.Size(98, 38)
        Me.ME4.TabIndex = 56
        Me.ME4.Text = "..."
        '
        'ME3
        '
        Me.ME3.Appearance.Options.UseTextOptions = True
        Me.ME3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ME3.Location = New System.Drawing.Point(205, 0)
        Me.ME3.LookAndFeel.SkinName = "Lilian"
        Me.ME3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ME3.Name = "ME3"
        Me.ME3.Size = New System.Drawing.Size(98, 38)
        Me.ME3.TabIndex = 55
        Me.ME3.Text = "..."
        '
        'ME2
        '
        Me.ME2.Appearance.Options.UseTextOptions = True
        Me.ME2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ME2.Location = New System.Drawing.Point(104, 0)
        Me.ME2.LookAndFeel.SkinName = "Lilian"
        Me.ME2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ME2.Name = "ME2"
        Me.ME2.Size = New System.Drawing.Size(98, 38)
        Me.ME2.TabIndex = 54
        Me.ME2.Text = "..."
        '
        'ME1
        '
        Me.ME1.Appearance.Options.UseTextOptions = True
        Me.ME1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ME1.Location = New System.Drawing.Point(3, 0)
        Me.ME1.LookAndFeel.SkinName = "Lilian"
        Me.ME1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ME1.Name = "ME1"
        Me.ME1.Size = New System.Drawing.Size(98, 38)
        Me.ME1.TabIndex = 53
        Me.ME1.Text = "..."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(5, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "D:0--B:0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(105, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "D:0--B:0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(206, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 16)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "D:0--B:0"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(306, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 16)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "D:0--B:0"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(406, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 16)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "D:0--B:0"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(506, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 16)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "D:0--B:0"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButMekan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sola)
        Me.Controls.Add(Me.saga)
        Me.Controls.Add(Me.ME6)
        Me.Controls.Add(Me.ME5)
        Me.Controls.Add(Me.ME4)
        Me.Controls.Add(Me.ME3)
        Me.Controls.Add(Me.ME2)
        Me.Controls.Add(Me.ME1)
        Me.Name = "ButMekan"
        Me.Size = New System.Drawing.Size(673, 54)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sola As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents saga As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ME6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ME5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ME4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ME3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ME2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ME1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
