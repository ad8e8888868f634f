''' <summary>
''' The caller-ID listener (TEL_YAKALA). Every incoming call is listed and opens the customer
''' form with the caller's number looked up.
''' </summary>
Public Class Dinleyici

    Private Sub Dinleyici_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CID1.FilePath = System.Configuration.ConfigurationManager.AppSettings("CallerIdFile") & ""
        CID1.Start()
    End Sub

    Private Sub CID1_IncomingCall(ByVal sender As Object, ByVal e As AxCIDV5CALLERIDLib.CallerIDEventArgs) Handles CID1.IncomingCall
        ListBox1.Items.Insert(0, Format(Now, "HH:mm:ss") & "  " & e.Number)
        ' Info_1 looks the customer up by TELEFON when it loads.
        Dim A As New Info_1
        A.WindowState = FormWindowState.Normal
        A.MdiParent = Me.MdiParent
        A.TELEFON.Text = e.Number
        A.Show()
        A.WindowState = FormWindowState.Maximized
        A.Refresh()
    End Sub

    Private Sub Dinleyici_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' ANA shows the window again with Visible = True, so closing it only hides it.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
