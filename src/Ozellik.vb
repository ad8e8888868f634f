Partial Public Class Ozellik
    Private Sub Ozellik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQL As String = ""
        SQL = ""

        ' Every row gets a fixed id of 0 and shows the a_not text as its name, so rows differ only
        ' by that text.
        SQL = "SELECT 0 As a_id, '' As a_kod, a_not As a_adi"
        SQL += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_urundetay"
        ' Val gives 0 for a missing or non-numeric Tag, so the filter then becomes a_sid = 0
        ' rather than failing.
        SQL += " WHERE(a_sid = " & Val(Label1.Tag) & ")"
        SQL += " ORDER BY a_not "

        ButList1.DTX = eyaz.eyazdll4.SQL_TABLO(SQL, "T", True, True, True)

        ButList1.Yukle_0Sifir()
    End Sub

    Private Sub ButList1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButList1.Load

    End Sub


    Private Sub ButList1_X_Eyaz_Kirmizi_Cik(ByVal Tur As String) Handles ButList1.X_Eyaz_Kirmizi_Cik
        ' Hides the form instead of closing it, so it stays loaded.
        Me.Visible = False
    End Sub

    Private Sub ButList1_X_Eyaz_Olay(ByRef Veri As System.Data.DataTable) Handles ButList1.X_Eyaz_Olay

    End Sub

    Private Sub ButList1_X_Eyaz_Sec(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String) Handles ButList1.X_Eyaz_Sec

    End Sub

    Private Sub ButList1_X_Eyaz_Yesil_Sec(ByVal Tur As String) Handles ButList1.X_Eyaz_Yesil_Sec
        ' The green choice hides the form just like the red one.
        Me.Visible = False
    End Sub

End Class
