''' <summary>
''' A number box: TextBox1 takes digits, the decimal signs and the minus sign only, and its focus
''' and key events reach the form as xEYAZ_GotFocus, xEYAZ_KeyPress and xEYAZ_LostFocus.
''' </summary>
Public Class TNsayi
    Inherits UserControl

    Public WithEvents TextBox1 As New TextBox
    Public Event xEYAZ_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
    Public Event xEYAZ_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
    Public Event xEYAZ_LostFocus(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        TextBox1.Dock = DockStyle.Fill
        Controls.Add(TextBox1)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.GotFocus
        RaiseEvent xEYAZ_GotFocus(Me, e)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1.KeyPress
        RaiseEvent xEYAZ_KeyPress(Me, e)
        If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse InStr(".,-", e.KeyChar) > 0) Then e.Handled = True
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.LostFocus
        RaiseEvent xEYAZ_LostFocus(Me, e)
    End Sub
End Class
