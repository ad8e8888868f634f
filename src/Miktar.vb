''' <summary>
''' Asks for a quantity in TextBox1, typed or entered with the keypad. SON is "ONAY" or "ÇIKIŞ".
''' </summary>
Public Class Miktar
    Public SON As String = ""

    Private Sub Miktar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SON = "ONAY"
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SON = "ÇIKIŞ"
        Me.Close()
    End Sub
End Class
