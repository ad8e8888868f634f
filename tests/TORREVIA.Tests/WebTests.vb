''' <summary>
''' Order tracking (SIPARIS_1) and the two ways web orders come in: Web_Siparis (web_sipmas rows
''' in the program's own database) and SiparisWeb (the web shop's database named by econ.ini).
''' </summary>
Public Class WebTests

    ' Stock in one group, their kitchens in branch 1 (the pizza's two), the user's branch, a
    ' neighbourhood served by branch 1 of company 1, and a customer known by phone.
    Private Shared Sub Tanimlar()
        For Each S As String In {
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_okod, a_adi, a_grup1, a_sfiyat, a_xursur) VALUES (1, 'P01', 'P01', 'Pizza', 'Yiyecek', 80, 20)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_okod, a_adi, a_grup1, a_sfiyat, a_xursur) VALUES (2, 'K01', 'K01', 'Kola', 'Yiyecek', 7.5, 1)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_okod, a_adi, a_grup1, a_sfiyat, a_xursur) VALUES (3, 'T01', 'T01', 'Tatlı', 'Yiyecek', 30, 5)",
            "INSERT INTO tbl_001_stoktur (a_id, a_kod, a_adi, a_kiskod, a_uyar) VALUES (1, 'G1', 'Yiyecek', '1', 'Hayır')",
            "INSERT INTO tbl_001_men_mutfak (a_id, a_kod, a_adi, a_yazyol, a_sube) VALUES (1, 'M1', 'Fırın', 'YAZICI1', 1)",
            "INSERT INTO tbl_001_men_mutfak (a_id, a_kod, a_adi, a_yazyol, a_sube) VALUES (2, 'M2', 'Bar', 'YAZICI2', 1)",
            "INSERT INTO tbl_001_men_mutfak (a_id, a_kod, a_adi, a_yazyol, a_sube) VALUES (3, 'M3', 'Fırın 2', 'YAZICI3', 1)",
            "INSERT INTO tbl_001_men_urunmutfak (a_mid, a_sid) VALUES (1, 1)",
            "INSERT INTO tbl_001_men_urunmutfak (a_mid, a_sid) VALUES (3, 1)",
            "INSERT INTO tbl_001_men_urunmutfak (a_mid, a_sid) VALUES (2, 2)",
            "INSERT INTO tbl_user (a_id, a_kod, a_adi) VALUES (0, '0', 'Operatör')",
            "INSERT INTO tbl_001_men_sube_user (a_sid, a_uid) VALUES (1, 0)",
            "INSERT INTO tbl_ULKE (a_id, a_kod, a_adi) VALUES (90, 'TR', 'TÜRKİYE')",
            "INSERT INTO tbl_il (a_id, a_adi, a_ulkeid) VALUES (34, 'İSTANBUL', 90)",
            "INSERT INTO tbl_ilce (a_bid, a_id, a_adi) VALUES (34, 1, 'KADIKÖY')",
            "INSERT INTO tbl_mahalle (a_id, a_adi, a_ulkeid, a_ilid, a_ilceid, a_subeid, a_sirketid) VALUES (7, 'MODA', 90, 34, 1, 1, 1)",
            "INSERT INTO tbl_001_cari (a_id, a_kod, a_adi, a_ftel) VALUES (50, 'C50', 'Ayşe Kaya', '02163334455')"}
            Assert.True(eyaz.SQL_KOS(S, True), S)
        Next
    End Sub

    ' Four waiting web orders (a_durum 1) as the web site writes them: Ali (new customer) with a
    ' pizza and two colas, Ayşe (known by phone) with a pizza and a dessert no kitchen of branch 1
    ' makes, and before and after them an order of Ayşe's with no lines, the first stamped in the
    ' day's last minute. The main window's "Web Sipariş" button opens Web_Siparis, whose timer
    ' takes them in.
    Private Shared Function Web_Siparisleri_Al() As Web_Siparis
        Dim BUGUN As String = eyaz.TTAR.TR2UK(eyaz.TTAR.TARIH())
        For Each S As String In {
            "INSERT INTO tbl_001_web_sipmas (a_tarihsaat, a_telefon, a_cari_adi, a_adres1, a_adres2, a_adres3, a_mahalle_id, a_durum) VALUES ('" & BUGUN & " 23:59:30', '02163334455', 'Ayşe Kaya', 'Moda Cd. 1', '', '', 7, 1)",
            "INSERT INTO tbl_001_web_sipmas (a_tarihsaat, a_telefon, a_cari_adi, a_adres1, a_adres2, a_adres3, a_mahalle_id, a_durum) VALUES ('" & BUGUN & " 12:00:00', '05321112233', 'Ali Veli', 'Bahariye Cd. 5', 'Kat 2', '', 7, 1)",
            "INSERT INTO tbl_001_web_sipmas (a_tarihsaat, a_telefon, a_cari_adi, a_adres1, a_adres2, a_adres3, a_mahalle_id, a_durum) VALUES ('" & BUGUN & " 12:00:00', '02163334455', 'Ayşe Kaya', 'Moda Cd. 1', '', '', 7, 1)",
            "INSERT INTO tbl_001_web_sipmas (a_tarihsaat, a_telefon, a_cari_adi, a_adres1, a_adres2, a_adres3, a_mahalle_id, a_durum) VALUES ('" & BUGUN & " 12:00:00', '02163334455', 'Ayşe Kaya', 'Moda Cd. 1', '', '', 7, 1)",
            "INSERT INTO tbl_001_web_sipdet (a_masid, a_stok_id, a_adet, a_porsiyon, a_fiyat, a_aciklama, a_durum) VALUES (2, 1, 1, 1, 80, 'Acısız', 1)",
            "INSERT INTO tbl_001_web_sipdet (a_masid, a_stok_id, a_adet, a_porsiyon, a_fiyat, a_aciklama, a_durum) VALUES (2, 2, 2, 1, 7.5, '', 1)",
            "INSERT INTO tbl_001_web_sipdet (a_masid, a_stok_id, a_adet, a_porsiyon, a_fiyat, a_aciklama, a_durum) VALUES (3, 1, 1, 0.5, 80, '', 1)",
            "INSERT INTO tbl_001_web_sipdet (a_masid, a_stok_id, a_adet, a_porsiyon, a_fiyat, a_aciklama, a_durum) VALUES (3, 3, 1, 1, 30, '', 1)"}
            Assert.True(eyaz.SQL_KOS(S, True), S)
        Next
        TestDb.Ana().SimpleButton3.PerformClick()
        Dim W As Web_Siparis = Application.OpenForms.OfType(Of Web_Siparis)().Last()
        ' The importer looks every 10 s; the test need not wait that long.
        W.Timer1.Interval = 100
        Dim SON As Date = Now.AddSeconds(20)
        While TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_001_web_sipmas WHERE a_durum = 1") <> "0" AndAlso Now < SON
            TestDb.Bekle(100)
        End While
        TestDb.Bekle(300)
        Return W
    End Function

    <Fact>
    Public Sub Web_Siparis_takes_in_waiting_web_orders_as_bills_with_customers_and_kitchen_tickets()
        TestDb.Kur()
        Tanimlar()
        Dim W As Web_Siparis = Web_Siparisleri_Al()
        Try
            Dim MAS As DataTable = eyaz.SQL_TABLO("SELECT a_id, a_durum, a_ads_id FROM tbl_001_web_sipmas ORDER BY a_id", "T", False, False, False)
            Assert.Equal("2,2,2,2", String.Join(",", MAS.Rows.Cast(Of DataRow)().Select(Function(R) R("a_durum").ToString())))
            Dim ADS1 As Long = eyaz.NULN(MAS, 1, "a_ads_id"), ADS2 As Long = eyaz.NULN(MAS, 2, "a_ads_id")
            ' The orders with no lines get no bill.
            Assert.Equal({0L, 0L}, {eyaz.NULN(MAS, 0, "a_ads_id"), eyaz.NULN(MAS, 3, "a_ads_id")})
            Assert.NotEqual(0L, ADS1)
            Assert.NotEqual(ADS1, ADS2)
            ' Ali is a new customer with a WEB: code; Ayşe is found by her phone.
            Dim ALI As String = TestDb.Deger("SELECT a_id AS D FROM tbl_001_cari WHERE a_adi = 'Ali Veli' AND a_ftel = '05321112233' AND a_kod LIKE 'WEB:%'")
            Assert.NotEqual("", ALI)
            Assert.Equal(ALI, TestDb.Deger("SELECT a_cari_id AS D FROM tbl_001_men_adisyonmas WHERE a_id = " & ADS1))
            Assert.Equal("50", TestDb.Deger("SELECT a_cari_id AS D FROM tbl_001_men_adisyonmas WHERE a_id = " & ADS2))
            Assert.Equal("2", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_001_cari"))
            ' The bills' lines, on one virtual table each; the dessert has no kitchen: marked 99, not sold.
            Dim SAT As DataTable = eyaz.SQL_TABLO("SELECT a_master_id, a_sid, a_mik, a_tut, a_yer, a_mutfakid, a_yildiz, a_not FROM tbl_001_men_adisyon ORDER BY a_master_id, a_sira", "T", False, False, False)
            Assert.Equal(3, SAT.Rows.Count)
            Assert.Equal(ADS1, eyaz.NULN(SAT, 1, "a_master_id"))
            Assert.Equal(2L, eyaz.NULN(SAT, 1, "a_sid"))
            Assert.Equal(15.0, eyaz.NULD(SAT, 1, "a_tut"))
            Assert.Equal(2L, eyaz.NULN(SAT, 1, "a_mutfakid"))
            Assert.Equal("Acısız", eyaz.NULA(SAT, 0, "a_not"))
            Assert.Equal(0.5, eyaz.NULD(SAT, 2, "a_mik"))
            Assert.Equal("Paket Adisyon", eyaz.NULA(SAT, 2, "a_yer"))
            Assert.Equal("", eyaz.NULA(SAT, 0, "a_yildiz"))
            Assert.Equal("2,2,2,99", String.Join(",", eyaz.SQL_TABLO("SELECT a_durum FROM tbl_001_web_sipdet ORDER BY a_id", "T", False, False, False).Rows.Cast(Of DataRow)().Select(Function(R) R(0).ToString())))
            ' One kitchen ticket per kitchen of each bill: Ali's to Fırın and Bar, Ayşe's to Fırın 2,
            ' the pizza's kitchen with no open lines.
            Dim FIS As DataTable = eyaz.SQL_TABLO("SELECT a_komut, a_veri, a_sube FROM tbl_001_men_pserver ORDER BY a_komut", "T", False, False, False)
            Assert.Equal(3, FIS.Rows.Count)
            Assert.Equal("YAZICI1,YAZICI2,YAZICI3", String.Join(",", FIS.Rows.Cast(Of DataRow)().Select(Function(R) R(0).ToString())))
            Assert.Contains("Kola", eyaz.NULA(FIS, 1, "a_veri"))
            Assert.Contains("Ali Veli", eyaz.NULA(FIS, 1, "a_veri"))
            ' "Bul" lists today's web orders with their bills, to the day's last minute.
            W.Button4.PerformClick()
            Assert.Equal(4, W.XGrid1.Izgara.Rows.Count)
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            W.Dispose()
        End Try
    End Sub

    ' The web shop's database (stubs/WebShop/webshop.sql) as another catalog beside the program's,
    ' with two new orders: member Ali's (web products 10, 11 = local stock 1, 2) and member Can's
    ' (web product 12, whose local stock 99 is not there).
    Private Shared Function Web_Magazasi(ByVal Klasor As String, <Runtime.CompilerServices.CallerFilePath> Optional ByVal Kaynak As String = "") As String
        Dim WEB As String = "Data Source=" & Klasor & ";Initial Catalog=WebShop"
        Assert.True(eyaz.SQL_KOS(WEB, File.ReadAllText(Path.Combine(Path.GetDirectoryName(Kaynak), "..", "..", "stubs", "WebShop", "webshop.sql"))))
        For Each S As String In {
            "INSERT INTO tbl_uye (a_id, a_adi, a_tsetid) VALUES (1, N'Ali Veli', 0)",
            "INSERT INTO tbl_uye (a_id, a_adi, a_tsetid) VALUES (2, N'Can Er', 0)",
            "INSERT INTO tbl_urun (a_id, a_kod, a_adi, a_sakdvor, a_tsetid) VALUES (10, N'W10', N'Pizza', 8, 1)",
            "INSERT INTO tbl_urun (a_id, a_kod, a_adi, a_sakdvor, a_tsetid) VALUES (11, N'W11', N'Kola', 8, 2)",
            "INSERT INTO tbl_urun (a_id, a_kod, a_adi, a_sakdvor, a_tsetid) VALUES (12, N'W12', N'Tatlı', 8, 99)",
            "INSERT INTO tbl_urunsecenek (a_uid, a_sira, a_deger1) VALUES (10, 1, N'Büyük Boy')",
            "INSERT INTO tbl_sipmas (a_id, a_uyeid, a_tarih, a_saat, a_tesadsoy, a_tesadres, a_tesulke, a_tesil, a_tesilce, a_testel, a_tesceptel, a_fattckno, a_aciklama, a_odenecektop, a_durum) " &
                "VALUES (1001, 1, '20240105', '12:30:00', N'Ali Veli', N'Bahariye Cd. 5', N'TÜRKİYE', N'İSTANBUL', N'KADIKÖY', N'02161234567', N'05321234567', N'', N'Acısız', 95, N'Yeni Sipariş')",
            "INSERT INTO tbl_sipmas (a_id, a_uyeid, a_tarih, a_saat, a_tesadsoy, a_tesadres, a_tesulke, a_tesil, a_tesilce, a_testel, a_tesceptel, a_fattckno, a_aciklama, a_odenecektop, a_durum) " &
                "VALUES (1002, 2, '20240105', '12:40:00', N'Can Er', N'Moda Cd. 1', N'TÜRKİYE', N'İSTANBUL', N'KADIKÖY', N'', N'05330000000', N'', N'', 80, N'Yeni Sipariş')",
            "INSERT INTO tbl_sipdet (a_id, a_sira, a_urunid, a_miktar, a_fiyat, a_secenekid) VALUES (1001, 1, 10, 1, 80, 1)",
            "INSERT INTO tbl_sipdet (a_id, a_sira, a_urunid, a_miktar, a_fiyat, a_secenekid) VALUES (1001, 2, 11, 2, 7.5, NULL)",
            "INSERT INTO tbl_sipdet (a_id, a_sira, a_urunid, a_miktar, a_fiyat, a_secenekid) VALUES (1002, 1, 12, 1, 80, NULL)"}
            Assert.True(eyaz.SQL_KOS(WEB, S), S)
        Next
        Return WEB
    End Function

    <Fact>
    Public Sub SiparisWeb_opened_at_start_by_econ_ini_transfers_one_web_shop_order_and_cancels_the_other()
        Dim KLASOR As String = TestDb.Kur(), ESKI As String = Environment.CurrentDirectory
        Tanimlar()
        ' Company 2, with branch 1 serving Üsküdar and a customer card of its own (id 2).
        eyaz.KUL.tfrm = "tbl_002_" : eyaz.KUL.tper = "tbl_002_01_"
        dbmodul.Db_olustur() : dbmodul.Db_Guncelle()
        eyaz.KUL.tfrm = "tbl_001_" : eyaz.KUL.tper = "tbl_001_01_"
        For Each S As String In {
            "INSERT INTO tbl_firma (a_id, a_adi) VALUES (2, 'Firma 2')",
            "INSERT INTO tbl_002_sube (a_id, a_kod, a_adi) VALUES (1, '1', 'Üsküdar')",
            "INSERT INTO tbl_002_cari (a_id, a_kod, a_adi) VALUES (2, 'C2', 'Başka Müşteri')",
            "INSERT INTO tbl_ilce (a_bid, a_id, a_adi) VALUES (34, 2, 'ÜSKÜDAR')",
            "INSERT INTO tbl_mahalle (a_id, a_adi, a_ulkeid, a_ilid, a_ilceid, a_subeid, a_sirketid) VALUES (8, 'ALTUNİZADE', 90, 34, 2, 1, 2)"}
            Assert.True(eyaz.SQL_KOS(S, True), S)
        Next
        Dim WEB As String = Web_Magazasi(KLASOR)
        ' econ.ini in the working folder, each line written with the program's own Sifre_olustur.
        File.WriteAllLines(Path.Combine(KLASOR, "econ.ini"), {KLASOR, "WebShop", "True", "sa", "gizli"}.Select(Function(L) Genel.Sifre_olustur(L)))
        Environment.CurrentDirectory = KLASOR
        Dim A As New ANA
        Try
            A.Show()
            TestDb.Bekle(200)
            Dim W As SiparisWeb = A.MdiChildren.OfType(Of SiparisWeb)().Single()
            Assert.True(W.Visible)
            ' (The .NET Framework refuses a border style outside the enumeration, and Load stops.)
            Assert.True([Enum].IsDefined(GetType(BorderStyle), W.TNsayi1.TextBox1.BorderStyle))
            Assert.Equal(2, W.DGV1.Izgara.Rows.Count)
            ' Ali's order: its lines, with VAT, then transferred to branch Merkez and confirmed.
            W.DGV1.X_Secili_Satir = 0
            W.DGV1.Izgara.CurrentCell = W.DGV1.Izgara(0, 0)
            GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(W.DGV1.Izgara, {New DataGridViewCellEventArgs(0, 0)})
            Assert.Equal(1001L, W.DGV1.X_NULN(W.DGV1.X_Secili_Satir, "a_id"))
            Assert.Equal(2, W.DGV2.Izgara.Rows.Count)
            Assert.Equal("Büyük Boy", W.DGV2.X_NULA(0, "a_deger1"))
            Assert.Equal("95.00", W.Label31.Text)
            Assert.Equal("7.04", W.Label30.Text)
            W.SimpleButton3.PerformClick()
            Assert.True(W.GroupBox1.Visible)
            Assert.Equal("Merkez", W.ComboBox1.Text)
            TestDb.Cevapla("Tamam")
            W.SimpleButton5.PerformClick()
            Assert.Equal({"Sipariş Alındı"}, TestDb.Mesajlar.ToArray())
            Assert.Equal("Siparişler Hazırlanıyor", TestDb.Deger("SELECT a_durum AS D FROM tbl_sipmas WHERE a_id = 1001", WEB))
            ' The member became a local customer, linked back in the web shop.
            Dim CARI As String = TestDb.Deger("SELECT a_id AS D FROM tbl_001_cari WHERE a_adi = 'Ali Veli' AND a_fgsm = '05321234567'")
            Assert.NotEqual("", CARI)
            Assert.Equal(CARI, TestDb.Deger("SELECT a_tsetid AS D FROM tbl_uye WHERE a_id = 1", WEB))
            Dim SAT As DataTable = eyaz.SQL_TABLO("SELECT a_sid, a_mik, a_tut, a_yer, a_cid, a_subeid, a_mutfakid, a_master_id FROM tbl_001_men_adisyon ORDER BY a_sira", "T", False, False, False)
            Assert.Equal(2, SAT.Rows.Count)
            Assert.Equal("1,2", eyaz.NULA(SAT, 0, "a_sid") & "," & eyaz.NULA(SAT, 1, "a_sid"))
            Assert.Equal(15.0, eyaz.NULD(SAT, 1, "a_tut"))
            Assert.Equal("İnternet Paket Adisyon", eyaz.NULA(SAT, 1, "a_yer"))
            Assert.Equal(CARI, eyaz.NULA(SAT, 1, "a_cid"))
            Assert.Equal("1,2", eyaz.NULA(SAT, 0, "a_mutfakid") & "," & eyaz.NULA(SAT, 1, "a_mutfakid"))
            ' Its bill and a kitchen ticket for each kitchen.
            Assert.Equal(CARI, TestDb.Deger("SELECT a_cari_id AS D FROM tbl_001_men_adisyonmas WHERE a_id = " & eyaz.NULN(SAT, 0, "a_master_id")))
            Assert.Equal("2", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_001_men_pserver"))
            ' The tickets print each line's count and portion: 1 pizza, 2 colas.
            Assert.Equal("2", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_001_men_pserver WHERE (a_komut = 'YAZICI1' AND a_veri LIKE '%Pizza%1  X   1%') OR (a_komut = 'YAZICI2' AND a_veri LIKE '%Kola%2  X   1%')"))
            ' The list now holds Can's order alone. Its product stands for no local stock, so it
            ' is refused; it is cancelled in the web shop.
            Assert.Equal(1, W.DGV1.Izgara.Rows.Count)
            W.DGV1.X_Secili_Satir = 0
            W.SimpleButton3.PerformClick()
            TestDb.Cevapla("Tamam")
            W.SimpleButton5.PerformClick()
            Assert.Equal("İnternet Ürünü ile Şube Ürünleri Birbirlerini Tutmuyor.", TestDb.Mesajlar.Last())
            Assert.Equal("Yeni Sipariş", TestDb.Deger("SELECT a_durum AS D FROM tbl_sipmas WHERE a_id = 1002", WEB))
            TestDb.Cevapla("Evet", "Tamam")
            W.SimpleButton4.PerformClick()
            Assert.Equal({"Can Er İsimli üyenin siparişini iptal etmek istiyormusunuz?", "Sipariş İptal Edildi"}, TestDb.Mesajlar.Skip(TestDb.Mesajlar.Count - 2))
            Assert.Equal("Sipariş İptal Edildi", TestDb.Deger("SELECT a_durum AS D FROM tbl_sipmas WHERE a_id = 1002", WEB))
            Assert.Equal(0, W.DGV1.Izgara.Rows.Count)
            Assert.Equal("2", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_001_men_adisyon"))
            ' A guest's order (member 0, the shop's guest, and no tax number) to Üsküdar goes to
            ' company 2: the guest gets a card, copied there with the address, and the working
            ' company is 1 again.
            Assert.True(eyaz.SQL_KOS(WEB, "INSERT INTO tbl_uye (a_id, a_adi, a_tsetid) VALUES (0, N'Misafir', 0)"))
            Assert.True(eyaz.SQL_KOS(WEB, "INSERT INTO tbl_sipmas (a_id, a_uyeid, a_tarih, a_saat, a_tesadsoy, a_tesadres, a_tesulke, a_tesil, a_tesilce, a_testel, a_tesceptel, a_fattckno, a_aciklama, a_odenecektop, a_durum) " &
                "VALUES (1003, 0, '20240105', '12:50:00', N'Deniz Ak', N'Altunizade Cd. 3', N'TÜRKİYE', N'İSTANBUL', N'ÜSKÜDAR', N'', N'05340000000', N'', N'', 80, N'Yeni Sipariş')"))
            Assert.True(eyaz.SQL_KOS(WEB, "INSERT INTO tbl_sipdet (a_id, a_sira, a_urunid, a_miktar, a_fiyat, a_secenekid) VALUES (1003, 1, 10, 1, 80, NULL)"))
            W.SimpleButton1.PerformClick()
            W.DGV1.X_Secili_Satir = 0
            W.SimpleButton3.PerformClick()
            Assert.Equal("Firma 2", W.ComboBox3.Text)
            TestDb.Cevapla("Tamam")
            W.SimpleButton5.PerformClick()
            Assert.Equal("Sipariş Alındı", TestDb.Mesajlar.Last())
            Assert.Equal("tbl_001_/tbl_001_01_", eyaz.KUL.tfrm & "/" & eyaz.KUL.tper)
            Assert.Equal("INT-2/Deniz Ak/Altunizade Cd. 3", TestDb.Deger("SELECT C.a_kod + '/' + C.a_adi + '/' + C.a_fadres1 AS D FROM tbl_002_cari AS C INNER JOIN tbl_002_men_adisyonmas AS A ON A.a_cari_id = C.a_id"))
            Assert.Equal("Başka Müşteri", TestDb.Deger("SELECT a_adi AS D FROM tbl_002_cari WHERE a_id = 2"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            Environment.CurrentDirectory = ESKI
            ' The caller-ID window that this main window took goes back to the program's own.
            callid.TEL_YAKALA.MdiParent = Genel.F_Ana
            A.Dispose()
            Genel.ET_SQL = ""
        End Try
    End Sub

    ' The rows the grid of Sipariş Takibi shows, as "customer:stock" in order (bills come in the
    ' order of their virtual table ids, which are random).
    Private Shared Function Liste(ByVal F As SIPARIS_1) As String
        Return String.Join(",", F.DGV1.Rows.Cast(Of DataGridViewRow)().Select(Function(R) R.Cells("a_cadi").Value & ":" & R.Cells("a_sadi").Value).OrderBy(Function(X) X))
    End Function

    <Fact>
    Public Sub Siparis_takibi_lists_orders_by_its_filters_and_reopens_one_in_the_order_screen_to_add_an_item()
        TestDb.Kur()
        Tanimlar()
        Web_Siparisleri_Al().Dispose()
        Dim ADS1 As String = TestDb.Deger("SELECT a_ads_id AS D FROM tbl_001_web_sipmas WHERE a_id = 2")
        Dim MASA1 As String = TestDb.Deger("SELECT a_mid AS D FROM tbl_001_men_adisyon WHERE a_master_id = " & ADS1)
        ' What the screens show, gathered while Sipariş Takibi is open (its dialog ends either way).
        Dim GORULEN As New List(Of String), HATA As Exception = Nothing
        ' Sipariş Takibi opens for the company and branch chosen first.
        TestDb.Acilinca(Of Firma_Subesi)(Sub(F) F.B_Tamam.PerformClick())
        TestDb.Acilinca(Of SIPARIS_1)(
            Sub(F)
                Dim S As satisH = Nothing
                Try
                    GORULEN.Add(F.S_Combo.Text & "/" & F.M_Combo.Text)
                    F.RB0.PerformClick()
                    GORULEN.Add(Liste(F))
                    ' Times show on a 24-hour clock, minutes before seconds.
                    Dim SAAT As DataGridViewCell = F.DGV1.Rows(0).Cells("a_ksaat")
                    GORULEN.Add(SAAT.FormattedValue & "=" & CDate(SAAT.Value).ToString("HH:mm:ss"))
                    F.M_Combo.SelectedValue = 2
                    F.Button1.PerformClick()
                    GORULEN.Add(Liste(F))
                    F.M_Combo.SelectedValue = 0
                    F.TextBox1.Text = "Ayş"
                    F.RBA.PerformClick()
                    GORULEN.Add(Liste(F))
                    F.TextBox1.Text = ""
                    F.RadioButton1.PerformClick()
                    GORULEN.Add(Liste(F))
                    F.RadioButton3.PerformClick()
                    GORULEN.Add(Liste(F))
                    F.RB1.PerformClick()
                    GORULEN.Add(Liste(F))
                    F.RBA.PerformClick()
                    F.Tbtextbox1.TextBox1.Text = Now.AddDays(1).ToString("dd.MM.yyyy")
                    F.Tbtextbox2.TextBox1.Text = Now.AddDays(2).ToString("dd.MM.yyyy")
                    F.Button1.PerformClick()
                    GORULEN.Add(Liste(F))
                    F.Tbtextbox1.TextBox1.Text = eyaz.TTAR.TARIH()
                    F.Tbtextbox2.TextBox1.Text = eyaz.TTAR.TARIH()
                    F.Button1.PerformClick()
                    GORULEN.Add(Liste(F))
                    ' A status button sets a whole order (block selection) to its status: Ali's to
                    ' 1-Mutfakta then 3-Sevkiyatta, Ayşe's to 2-Tamamlanan. Each filter then shows
                    ' its lines with the status's time and the minutes since.
                    F.CheckBox1.Checked = True
                    For Each D As String() In {({"Ali Veli", "1-Mutfakta"}), ({"Ali Veli", "3-Sevkiyatta"}), ({"Ayşe Kaya", "2-Tamamlanan"})}
                        TestDb.Hucre_Tikla(F.DGV1, "a_sadi", F.DGV1.Rows.Cast(Of DataGridViewRow)().First(Function(R) R.Cells("a_cadi").Value = D(0)).Index)
                        F.Panel3.Controls.OfType(Of Button)().First(Function(B) B.Text = D(1)).PerformClick()
                    Next
                    For Each RB As RadioButton In {F.RB0, F.RB1, F.RB2, F.RB3}
                        RB.PerformClick()
                        GORULEN.Add(Liste(F) & "/" & F.DGV1.Rows.Cast(Of DataGridViewRow)().All(Function(R) R.Cells("a_dsaat").FormattedValue Like "##:##:##" AndAlso Val(R.Cells("a_hesure").Value) <= 1 AndAlso Val(R.Cells("a_kasure").Value) = Val(R.Cells("a_hasure").Value) - Val(R.Cells("a_hesure").Value)))
                    Next
                    F.CheckBox1.Checked = False
                    ' Ali's order is reopened in the order screen, which shows its two lines; a
                    ' pizza is picked from the product group and added to it.
                    F.DGV1.CurrentCell = F.DGV1.Rows.Cast(Of DataGridViewRow)().First(Function(R) R.Cells("a_cadi").Value = "Ali Veli").Cells("a_sadi")
                    F.Button2.PerformClick()
                    S = Application.OpenForms.OfType(Of satisH)().First()
                    TestDb.Bekle(200)
                    GORULEN.Add(S.XGrid1.Izgara.Rows.Count & ":" & S.L_ANOSU.Text)
                    S.ListBox1.SelectedIndex = 1
                    GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(S.DGV2, {New DataGridViewCellEventArgs(3, 0)})
                    GORULEN.Add(S.Label10.Text)
                    S.Button1.PerformClick()
                    GORULEN.Add(S.XGrid1.Izgara.Rows.Count & ":" & S.L_ANOSU.Text)
                Catch ex As Exception
                    HATA = ex
                Finally
                    If S IsNot Nothing Then S.Dispose()
                    F.Button9.PerformClick()
                End Try
            End Sub)
        TestDb.Ana().SimpleButton2.PerformClick()
        Assert.Null(HATA)
        Dim HEPSI As String = "Ali Veli:Kola,Ali Veli:Pizza,Ayşe Kaya:Pizza"
        Assert.Equal({"Merkez/Tümü", HEPSI, GORULEN(2).Split("="c)(1) & "=" & GORULEN(2).Split("="c)(1), "Ali Veli:Kola", "Ayşe Kaya:Pizza", "", HEPSI, "", "", HEPSI,
                      "/True", "/True", "Ayşe Kaya:Pizza/True", "Ali Veli:Kola,Ali Veli:Pizza/True",
                      "2:" & ADS1, "Pizza", "3:" & ADS1}, GORULEN.ToArray())
        Dim YENI As DataTable = eyaz.SQL_TABLO("SELECT a_mid, a_sid, a_yer, a_master_id FROM tbl_001_men_adisyon WHERE a_sira = 3", "T", False, False, False)
        Assert.Equal(1, YENI.Rows.Count)
        Assert.Equal(MASA1, eyaz.NULA(YENI, 0, "a_mid"))
        Assert.Equal("Paket Adisyon", eyaz.NULA(YENI, 0, "a_yer"))
        Assert.Equal(ADS1, eyaz.NULA(YENI, 0, "a_master_id"))
        Assert.Equal("tbl_001_", eyaz.KUL.tfrm)
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

End Class
