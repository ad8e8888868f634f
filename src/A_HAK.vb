''' <summary>
''' Shows the version text from PVersiyon in Label2 on load, and closes the window when B_Tamam is
''' clicked.
''' </summary>
Public Class A_HAK

    Private Sub A_HAK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Sürüm :" & PVersiyon()
    End Sub

    Private Sub B_Tamam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Tamam.Click
        Me.Close()
    End Sub
End Class
