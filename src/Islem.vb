''' <summary>
''' What to do with a tapped ticket line. The caller enables the buttons the line allows and reads
''' SON after ShowDialog.
''' </summary>
Public Class Islem
    Public SON As String = ""

    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        ' The caption is the result: "SİL", "MİKTAR", "ÖZELLİK" or "ÇIK".
        SON = sender.Text
        Me.Close()
    End Sub
End Class
