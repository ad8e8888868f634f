''' <summary>A date box: TextBox1 holds a dd.MM.yyyy date, TarihUk gives it as the SQL date yyyyMMdd.</summary>
Public Class Tbtextbox
    Inherits UserControl

    Public WithEvents TextBox1 As New TextBox

    Public Sub New()
        TextBox1.Dock = DockStyle.Fill
        Controls.Add(TextBox1)
    End Sub

    Public ReadOnly Property TarihUk As String
        Get
            Return TTAR.TR2UK(TextBox1.Text)
        End Get
    End Property
End Class
