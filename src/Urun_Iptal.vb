''' <summary>
''' Authorises cancelling a ticket line that was already sent to the kitchen. DURUM is True only
''' after ONAY with a user code found in tbl_user (USER_ID) and a reason picked from
''' men_iptal_neden (IPTAL_ID).
''' </summary>
Public Class Urun_Iptal
    Public DURUM As Boolean = False
    Public USER_ID As Integer = 0
    Public IPTAL_ID As Integer = 0

    ''' <summary>
    ''' Iptal_Neden in its pick mode writes the chosen reason's code and id into Tmetin1.Metin and
    ''' its name into Label3, then hides itself.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim NEDEN As New Iptal_Neden
        NEDEN.CT_Mod = 1
        NEDEN.CT_Kod = Tmetin1
        NEDEN.CT_Adi = Label3
        NEDEN.ShowDialog()
        NEDEN.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim TABLO As DataTable = SQL_TABLO("SELECT a_id FROM tbl_user WHERE (a_kod = @p0)", "U", New Object() {TextBox1.Text})
        If NULN(TABLO, 0, "a_id") = 0 Then
            MKUTU("Kullanıcı Kodu Hatalı. Lütfen Tekrar Deneyiniz.", "T", "Uyarı")
            TextBox1.Text = ""
            TextBox1.Focus()
            Exit Sub
        End If
        If Val(Tmetin1.Metin.Tag) = 0 Then
            MKUTU("İptal Nedeni Seçilmedi.", "T", "Uyarı")
            Exit Sub
        End If
        USER_ID = NULN(TABLO, 0, "a_id")
        IPTAL_ID = Val(Tmetin1.Metin.Tag)
        DURUM = True
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DURUM = False
        Me.Close()
    End Sub
End Class
