Imports TORREVIA

''' <summary>
''' The order screen satisH, opened as "Paket Adisyon" opens it (company 1, branch Merkez), and its
''' dialogs, driven as a person would on a new database.
''' </summary>
Public Class SatisTests

    ' Groups Pizza (sub-group Klasik) and İçecek; Margarita (notes Acılı, Bol Peynirli) and Sucuklu
    ' made in Fırın, Ayran at the Bar; the set menu Öğle Menüsü (one pizza and one drink); the menu
    ' Aile Menüsü; the panel Favoriler (Ayran); user 123 with every right; a customer; a reason.
    Private Shared Sub Veri()
        TestDb.Kur()
        For Each S As String In {
            "INSERT INTO tbl_001_stoktur (a_id, a_kod, a_adi, a_kiskod, a_uyar) VALUES (1, '1', 'Pizza', '1', 'Hayır')",
            "INSERT INTO tbl_001_stoktur (a_id, a_kod, a_adi, a_kiskod, a_uyar) VALUES (2, '2', 'İçecek', '2', 'Hayır')",
            "INSERT INTO tbl_001_stoktur1 (a_gid, a_id, a_kod, a_adi) VALUES (1, 1, '11', 'Klasik')",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_sfiyat) VALUES (1, 'P1', 'Margarita', '1', 'Pizza', 'Klasik', 50)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_sfiyat) VALUES (2, 'P2', 'Sucuklu', '2', 'Pizza', '', 60)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_sfiyat) VALUES (3, 'I1', 'Ayran', '3', 'İçecek', '', 10)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_sfiyat) VALUES (4, 'M1', 'Öğle Menüsü', '4', '', '', 70)",
            "INSERT INTO tbl_001_men_mutfak (a_id, a_kod, a_adi, a_yazyol, a_sube) VALUES (1, 'M1', 'Fırın', 'YAZICI1', 1)",
            "INSERT INTO tbl_001_men_mutfak (a_id, a_kod, a_adi, a_yazyol, a_sube) VALUES (2, 'M2', 'Bar', 'YAZICI2', 1)",
            "INSERT INTO tbl_001_men_urunmutfak (a_mid, a_sid) VALUES (1, 1)",
            "INSERT INTO tbl_001_men_urunmutfak (a_mid, a_sid) VALUES (1, 2)",
            "INSERT INTO tbl_001_men_urunmutfak (a_mid, a_sid) VALUES (2, 3)",
            "INSERT INTO tbl_001_men_urunmutfak (a_mid, a_sid) VALUES (1, 4)",
            "INSERT INTO tbl_001_men_urundetay (a_sid, a_not) VALUES (1, 'Acılı')",
            "INSERT INTO tbl_001_men_urundetay (a_sid, a_not) VALUES (1, 'Bol Peynirli')",
            "INSERT INTO tbl_001_men_panmas (a_pid, a_adi) VALUES (1, 'Favoriler')",
            "INSERT INTO tbl_001_men_pandet (a_pid, a_sat, a_sut, a_sid) VALUES (1, 1, 2, 3)",
            "INSERT INTO tbl_001_men_smenu (a_id) VALUES (4)",
            "INSERT INTO tbl_001_men_smenugrp (a_id, a_gadi, a_mik) VALUES (4, 'Pizzalar', 1)",
            "INSERT INTO tbl_001_men_smenugrp (a_id, a_gadi, a_mik) VALUES (4, 'İçecekler', 1)",
            "INSERT INTO tbl_001_men_smenugstok (a_id, a_gadi, a_sid, a_mik) VALUES (4, 'Pizzalar', 1, 1)",
            "INSERT INTO tbl_001_men_smenugstok (a_id, a_gadi, a_sid, a_mik) VALUES (4, 'Pizzalar', 2, 1)",
            "INSERT INTO tbl_001_men_smenugstok (a_id, a_gadi, a_sid, a_mik) VALUES (4, 'İçecekler', 3, 1)",
            "INSERT INTO tbl_001_men_menumas (a_id, a_kod, a_adi, a_sira) VALUES (1, '1', 'Aile Menüsü', 1)",
            "INSERT INTO tbl_001_men_menudet (a_id, a_sid, a_fiyat, a_mik) VALUES (1, 1, 45, 2)",
            "INSERT INTO tbl_001_men_menudet (a_id, a_sid, a_fiyat, a_mik) VALUES (1, 3, 8, 2)",
            "INSERT INTO tbl_user (a_id, a_kod, a_adi) VALUES (7, '123', 'Ayşe')",
            "INSERT INTO tbl_001_men_yetki_user (a_userid, a_tutkap, a_urukap, a_adiyaz, a_mutyaz, a_bedelsiz, a_ikram, a_iptal) VALUES (7, 'Evet', 'Evet', 'Evet', 'Evet', 'Evet', 'Evet', 'Evet')",
            "INSERT INTO tbl_001_cari (a_id, a_kod, a_adi, a_ftel, a_barkod) VALUES (5, 'C5', 'Ali Veli', '02161112233', '8690005')",
            "INSERT INTO tbl_001_men_iptal_neden (a_id, a_kod, a_adi) VALUES (3, '03', 'Yanlış sipariş')"}
            Assert.True(eyaz.SQL_KOS(S, True), S)
        Next
        eyaz.KUL.KOD = "" : eyaz.KUL.ADI = ""
    End Sub

    Private Shared Function Deger(ByVal Sql As String) As String
        Return eyaz.NULA(eyaz.SQL_TABLO(Sql, "T", False, False, False), 0, "D")
    End Function

    ' Raises a control's event (OnClick, OnMouseDown ...) as the mouse or the keyboard does.
    Private Shared Sub Olay(ByVal C As Object, ByVal Ad As String, ByVal E As EventArgs)
        C.GetType().GetMethod(Ad, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {E})
    End Sub

    ' Clicks cell (Kolon, Satir) of a plain grid.
    Private Shared Sub Hucre(ByVal G As DataGridView, ByVal Kolon As String, ByVal Satir As Integer)
        G.CurrentCell = G(Kolon, Satir)
        Olay(G, "OnCellClick", New DataGridViewCellEventArgs(G.Columns(Kolon).Index, Satir))
    End Sub

    ' Runs Islem on the dialog of type T that Ac opens, and rethrows what failed in it. Each
    ' dialog gets its own timer: Mono does not raise a timer's Tick again while its handler runs,
    ' so a dialog opened from inside another one's Islem needs a timer of its own.
    Private Shared Sub Diyalog(Of T As Form)(ByVal Ac As Action, ByVal Islem As Action(Of T))
        Dim HATA As Exception = Nothing
        Dim SAAT As New Timer With {.Interval = 50}
        AddHandler SAAT.Tick, Sub()
                                  Dim F As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(A) A.Visible)
                                  If F Is Nothing Then Exit Sub
                                  SAAT.Stop()
                                  Try
                                      Islem(F)
                                  Catch ex As Exception
                                      HATA = ex
                                  End Try
                                  If HATA IsNot Nothing OrElse TypeOf F Is satisH Then F.Dispose()
                              End Sub
        TestDb.Izle()
        SAAT.Start()
        Ac()
        SAAT.Dispose()
        GECICI()
        TestDb.Bekle(100)
        If HATA IsNot Nothing Then Throw New Exception("In " & GetType(T).Name, HATA)
    End Sub

    Private Shared Sub GECICI()
        Dim UST As Form = Nothing
        For Each F As Form In System.Windows.Forms.Application.OpenForms
            If F.Visible AndAlso F.Modal Then UST = F
        Next
        For Each F As Form In System.Windows.Forms.Application.OpenForms
            If (UST Is Nothing OrElse F Is UST) AndAlso Not F.Enabled Then F.Enabled = True
        Next
    End Sub

    ' "Paket Adisyon" on the main window: company 1 and branch Merkez, then Islem on the order
    ' screen (which it leaves with Çıkış).
    Private Shared Sub Paket_Adisyon(ByVal Islem As Action(Of satisH))
        If Not Genel.F_Ana.Visible Then Genel.F_Ana.Show()
        TestDb.Acilinca(Of Firma_Subesi)(Sub(F)
                                             F.Sec_Firma.SelectedValue = 1
                                             F.Sec_Sube.SelectedValue = 1
                                             F.B_Tamam.PerformClick()
                                         End Sub)
        Diyalog(Of satisH)(Sub() Genel.F_Ana.Button7.PerformClick(), Islem)
    End Sub

    ' Lock, then the user's code and Enter.
    Private Shared Sub Giris(ByVal F As satisH, ByVal Kod As String)
        F.Button7.PerformClick()
        F.TextBox4.Text = Kod
        Olay(F.TextBox4, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
    End Sub

    ' The rows of a query, fields joined by "|" and rows by ";".
    Private Shared Function Satirlar(ByVal Sql As String) As String
        Dim T As DataTable = eyaz.SQL_TABLO(Sql, "T", False, False, False)
        Return String.Join(";", T.Rows.Cast(Of DataRow).Select(Function(R) String.Join("|", R.ItemArray)))
    End Function

    Private Const SATIR As String = "SELECT a_sid, a_yildiz, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_not, a_satdurum FROM tbl_001_men_adisyon ORDER BY a_sira"

    <Fact>
    Public Sub Order_by_the_group_lists_with_notes_count_portion_and_sale_type_then_kitchen_bill_and_leave()
        Veri()
        Dim ARA As New List(Of String)
        Paket_Adisyon(Sub(F)
                          ARA.Add(F.Text & "|" & F.Label6.Text & "|" & F.SMASA.Text & "|" & (Val(F.SMASA.Tag) < 0) & "|" & F.Label2.Text & "|" & String.Join(",", F.ComboBox1.Items.Cast(Of String)))
                          Giris(F, "123")
                          ARA.Add(eyaz.KUL.ADI & "|" & F.GroupBox1.Visible & "|" & String.Join(",", F.ComboBox1.Items.Cast(Of String)))
                          F.ListBox1.SelectedIndex = 1
                          ARA.Add(F.ListBox2.Items.Count & "|" & F.DGV2("a_adi1", 0).Value & "|" & F.DGV2("a_adi2", 0).Value)
                          F.ListBox2.SelectedIndex = 1
                          Hucre(F.DGV2, "a_adi1", 0)
                          ARA.Add(F.Label10.Text & "|" & F.Label4.Text & "|" & String.Join(",", F.ListBox7.Items.Cast(Of String)))
                          ' Count 1 + 1 + 1 - 1...  box had the focus last: 1 + 0.5.
                          For Each P As PictureBox In {F.PictureBox1, F.PictureBox1, F.PictureBox2}
                              Olay(P, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                          Next
                          Olay(F.Tb_Porsiyon, "OnGotFocus", EventArgs.Empty)
                          Olay(F.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                          ' The product has notes: Ozellik opens, "Acılı" is tapped and chosen.
                          Diyalog(Of Ozellik)(Sub() F.Button1.PerformClick(),
                                              Sub(O)
                                                  O.ButList1.Button1.PerformClick()
                                                  Olay(O.ButList1.Sec, "OnClick", EventArgs.Empty)
                                              End Sub)
                          ARA.Add(F.XGrid1.Rows.Count & "|" & F.Label15.Text & "|" & F.Tb_Adet.Text & "|" & (Val(F.L_ANOSU.Text) > 0))
                          F.ComboBox1.SelectedItem = "Bedelsiz"
                          ARA.Add(F.Label4.Text)
                          Diyalog(Of Ozellik)(Sub() F.Button1.PerformClick(), Sub(O) Olay(O.ButList1.Sec, "OnClick", EventArgs.Empty))
                          ' Quick-add: Ayran goes on the ticket as it is picked.
                          F.CheckBox1.Checked = True
                          F.ListBox1.SelectedIndex = 2
                          Hucre(F.DGV2, "a_adi1", 0)
                          ARA.Add(F.XGrid1.Rows.Count & "|" & F.Label15.Text & "|" & F.XGrid1("a_yildiz", 0).Value)
                          F.Button2.PerformClick()
                          ARA.Add(F.XGrid1("a_yildiz", 0).Value & "|")
                          F.Button5.PerformClick()
                          F.Button6.PerformClick()
                          ARA.Add(F.IsDisposed.ToString)
                      End Sub)
        Assert.Equal({"TalriNo Paket Adisyon Modülü|Merkez|SATIŞ|True|PERAKENDE SATIŞ|Satış",
                      "Ayşe|False|Satış,İkram,Bedelsiz",
                      "2|Margarita|Sucuklu",
                      "Margarita|50.00|Acılı,Bol Peynirli",
                      "1|100.00|1|True", "0",
                      "3|110.00|*", "|", "True"}, ARA.ToArray())
        IO.File.WriteAllText("/tmp/satis-out.txt", Satirlar(SATIR) & "#" & Satirlar("SELECT a_mid < 0, a_master_id, a_yer, a_userid, a_cid, a_subeid, a_mutfakid FROM tbl_001_men_adisyon ORDER BY a_sira") & "#")
        IO.File.AppendAllText("/tmp/satis-out.txt", Satirlar("SELECT a_tur, a_komut, a_durum, a_sube, a_masa < 0 FROM tbl_001_men_pserver ORDER BY a_tur, a_komut"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

End Class
