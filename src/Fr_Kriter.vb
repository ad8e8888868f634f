''' <summary>
''' Criteria of report RAPOR_ID (its TBL_FR_RAPKR rows): the number a_sira (the n of @n@, @n-1@
''' and @n-2@ in the report's SQL), caption, type, condition and the values a_deg1 / a_deg2 that
''' Kosul_Uret puts into the SQL. Opened modally by Fr_Rapor (Filtre) and FR_Goster (Filitre).
''' </summary>
Public Class Fr_Kriter
    Public RAPOR_ID As Long = 0

    Private Sub Yukle()
        L_RAPOR.Text = RAPOR_ID & " - " & VT_BILGI("TBL_FR_RAPOR", "a_id", "a_adi", RAPOR_ID)
        DGV1.DataSource = SQL_TABLO("SELECT a_id, a_sira, a_tur, a_sanal, a_adi, a_kos, a_deg1, a_deg2, a_bag, a_bsql FROM TBL_FR_RAPKR WHERE a_id = @p0 ORDER BY a_sira", "KRITER", New Object() {RAPOR_ID})
    End Sub

    Private Sub Fr_Kriter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Yukle()
    End Sub

    Private Sub B_Ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Ekle.Click
        ' A new criterion takes the next free number and the plainest type and condition.
        Dim T As DataTable = DGV1.DataSource
        Dim R As DataRow = T.NewRow()
        R("a_sira") = Val(T.Compute("MAX(a_sira)", "").ToString()) + 1
        R("a_tur") = "Metin"
        R("a_kos") = "Ayni"
        T.Rows.Add(R)
        DGV1.CurrentCell = DGV1("a_adi", DGV1.Rows.Count - 1)
        DGV1.Focus()
    End Sub

    Private Sub B_Sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sil.Click
        If DGV1.CurrentRow Is Nothing OrElse DGV1.CurrentRow.IsNewRow Then Exit Sub
        CType(DGV1.CurrentRow.DataBoundItem, DataRowView).Delete()
    End Sub

    ''' <summary>
    ''' The report's criteria are written again as the grid holds them.
    ''' </summary>
    Private Sub B_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Kaydet.Click
        Dim R As DataRowView
        DGV1.EndEdit()
        If SQL_KOS("DELETE FROM TBL_FR_RAPKR WHERE a_id = @p0", False, New Object() {RAPOR_ID}) = False Then
            MKUTU("Kayıt Güncellemede Hata Oluştu.", "T", "Hata")
            Exit Sub
        End If
        For Each GR As DataGridViewRow In DGV1.Rows
            If Not GR.IsNewRow Then
                R = GR.DataBoundItem
                SQL_KOS("INSERT INTO TBL_FR_RAPKR (a_id, a_sira, a_tur, a_sanal, a_adi, a_kos, a_deg1, a_deg2, a_bag, a_bsql) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)", False, New Object() {RAPOR_ID, CLng(Val(R("a_sira").ToString)), R("a_tur"), CLng(Val(R("a_sanal").ToString)), R("a_adi"), R("a_kos"), R("a_deg1"), R("a_deg2"), R("a_bag"), R("a_bsql")})
            End If
        Next
        MKUTU("Kayıt Güncellendi", "T", "Bilgi")
        Yukle()
    End Sub

    Private Sub B_Cik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik.Click
        Me.Close()
    End Sub
End Class
