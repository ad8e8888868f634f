''' <summary>
''' A text box (Metin) that moves the focus to ENT_GIT on Enter and to YUK_GIT on Up, shows the
''' focus in colour, and hands its keys and its loss of focus to the host form's EYAZ_KeyPress,
''' EYAZ_KeyDown and EYAZ_LostFocus subs with the name given to Yukle.
''' </summary>
Public Class Tmetin
    Inherits UserControl

    Public WithEvents Metin As New TextBox
    Public ENT_GIT As Control
    Public YUK_GIT As Control
    Public Event xEYAZ_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

    Private Ad As String = ""
    Private F As Form
    Private Renk() As Color = {SystemColors.WindowText, SystemColors.Window, SystemColors.WindowText, SystemColors.Window}

    Public Sub New()
        Metin.Dock = DockStyle.Fill
        Controls.Add(Metin)
    End Sub

    ''' <summary>C1/C2 are the fore and back colours while focused, C3/C4 otherwise.</summary>
    Public Sub Yukle(ByVal Ad As String, ByVal C1 As Color, ByVal C2 As Color, ByVal C3 As Color, ByVal C4 As Color, ByVal MaxBoy As Integer, ByVal S As String, ByVal F As Form)
        Me.Ad = Ad
        Me.F = F
        Renk = New Color() {C1, C2, C3, C4}
        Metin.MaxLength = MaxBoy
        Boya(Metin.Focused)
    End Sub

    Public Overrides Property Text As String
        Get
            Return Metin.Text
        End Get
        Set(ByVal value As String)
            Metin.Text = value
        End Set
    End Property

    Private Sub Boya(ByVal Odakli As Boolean)
        Dim I As Integer = If(Odakli, 0, 2)
        Metin.ForeColor = Renk(I)
        Metin.BackColor = Renk(I + 1)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        Metin.Focus()
    End Sub

    Private Sub Metin_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Metin.Enter
        Boya(True)
    End Sub

    Private Sub Metin_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Metin.Leave
        Boya(False)
    End Sub

    Private Sub Metin_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Metin.KeyDown
        If F IsNot Nothing Then CallByName(F, "EYAZ_KeyDown", CallType.Method, Ad, sender, e)
        RaiseEvent xEYAZ_KeyDown(Me, e)
        If e.KeyCode = Keys.Up AndAlso YUK_GIT IsNot Nothing Then
            e.Handled = True
            YUK_GIT.Focus()
        End If
    End Sub

    ''' <summary>Enter moves on first, so a form that routes Enter itself has the last word.</summary>
    Private Sub Metin_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Metin.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            If ENT_GIT IsNot Nothing Then ENT_GIT.Focus()
        End If
        If F IsNot Nothing Then CallByName(F, "EYAZ_KeyPress", CallType.Method, Ad, sender, e)
    End Sub

    Private Sub Metin_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Metin.LostFocus
        If F IsNot Nothing Then CallByName(F, "EYAZ_LostFocus", CallType.Method, Ad, sender, e)
    End Sub
End Class
