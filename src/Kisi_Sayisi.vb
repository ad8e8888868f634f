''' <summary>
''' Asks for the guest count in TextBox4. The caller keeps its own count when TextBox4 comes back
''' empty, so leaving with VAZGEÇ empties it.
''' </summary>
Public Class Kisi_Sayisi

    Private Sub Kisi_Sayisi_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox4.Focus()
        TextBox4.SelectAll()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox4.Text = ""
        Me.Close()
    End Sub
End Class
