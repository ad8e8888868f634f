' Shows the parts of TORREVIA that no screen of it opens, as the document forms of the larger
' program would use them: one button per part, each opening it with the inputs its callers give
' (branch 1, a product code, a customer code, a record id and class ...). They work on the SQL
' Server stand-in, in a catalog in the folder named on the command line (default "ornek-db" in
' the current folder); a new catalog gets the program's own tables (Db_olustur, Db_Guncelle) and
' the few rows these parts read.
Module Ornekler

    Sub Main(ByVal Args() As String)
        ' The program's culture: numbers go into SQL with "." as the decimal separator.
        Dim KULTUR As New Globalization.CultureInfo("tr-TR")
        KULTUR.NumberFormat.NumberDecimalSeparator = "."
        KULTUR.NumberFormat.NumberGroupSeparator = ","
        Threading.Thread.CurrentThread.CurrentCulture = KULTUR
        Dim KLASOR As String = IO.Path.GetFullPath(If(Args.Length > 0, Args(0), "ornek-db"))
        Dim YENI As Boolean = Not IO.File.Exists(IO.Path.Combine(KLASOR, "TORREVIA.sqlite"))
        IO.Directory.CreateDirectory(KLASOR)
        eyaz.B_SQL = "Data Source=" & KLASOR & ";Initial Catalog=TORREVIA"
        eyaz.KUL.FIRMA = "1" : eyaz.KUL.tfrm = "tbl_001_" : eyaz.KUL.tper = "tbl_001_01_"
        eyaz.KUL.KOD = "1" : eyaz.KUL.ADI = "Ali Kaya" : eyaz.KUL.ID_SUBE = 1
        If YENI Then Kur()
        ' As in the program: forms left disabled by a dialog that hid itself are enabled again.
        AddHandler Application.Idle, AddressOf TORREVIA.My.MyApplication.Modal_Bitti
        Application.Run(New Pencere)
    End Sub

    ''' <summary>The program's tables, then users, a customer, products and groups, areas and tables of branch 1, cash boxes, a design and a report.</summary>
    Private Sub Kur()
        dbmodul.Db_olustur()
        dbmodul.Db_Guncelle()
        Dim F As String = eyaz.KUL.tfrm, P As String = eyaz.KUL.tper, D As Date = Now.AddDays(-1), B As Date = Now
        Ekle("INSERT INTO tbl_user (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", {1, "1", "Ali Kaya"}, {2, "2", "Veli Demir"})
        Ekle("INSERT INTO " & F & "cari (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", {1, "C1", "Ayşe Yılmaz"})
        Ekle("INSERT INTO " & F & "stoktur (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", {1, "G1", "İçecekler"}, {2, "G2", "Yemekler"})
        Ekle("INSERT INTO " & F & "stoktur1 (a_gid, a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2, @p3)", {1, 1, "G11", "Sıcak"}, {1, 2, "G12", "Soğuk"})
        Ekle("INSERT INTO " & F & "stoktur2 (a_gid, a_gid1, a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2, @p3, @p4)", {1, 1, 1, "G111", "Çaylar"})
        Ekle("INSERT INTO " & F & "stoktur3 (a_gid, a_gid1, a_gid2, a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", {1, 1, 1, 1, "G1111", "Demlik"})
        Ekle("INSERT INTO " & F & "stok (a_id, a_kod, a_adi, a_tur, a_birim, a_grup1, a_grup2, a_grup3, a_grup4, a_sfiyat, a_afiyat, a_fcarp, a_ofiyat1, a_kalan) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13)",
             {1, "U1", "Çay", "MAMUL", "Bardak", "İçecekler", "Sıcak", "Çaylar", "Demlik", 10, 4, 18, 12, 50},
             {2, "U2", "Su", "MAMUL", "Adet", "İçecekler", "Soğuk", "", "", 5, 2, 0, 0, -3},
             {3, "U3", "Mercimek Çorbası", "MAMUL", "Kase", "Yemekler", "", "", "", 40, 15, 0, 0, 20})
        Ekle("INSERT INTO " & P & "stkhmas (a_gc, a_tur, a_id, a_kod, a_tarih, a_cari_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11)",
             {"C", 10, 1, "F1", D.Date, 1, 1, D.Date, D, 2, B.Date, B})
        Ekle("INSERT INTO " & P & "stkhdet (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_tutar) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11)",
             {"C", 10, 1, 1, D.Date, 1, 1, 2, 9.5, 8, 1.52, 19})
        Ekle("INSERT INTO " & F & "men_masayer (a_id, a_kod, a_adi, a_sira, a_sube) VALUES (@p0, @p1, @p2, @p3, @p4)", {1, "S", "Salon", 1, 1}, {2, "B", "Bahçe", 2, 1})
        Ekle("INSERT INTO " & F & "men_masa (a_id, a_kod, a_adi, a_yerid, a_durum, a_sira, a_sube, a_kisisay, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13)",
             {1, "1", "Masa 1", 1, "BOŞ", 1, 1, 0, 1, D.Date, D, 2, B.Date, B},
             {2, "2", "Masa 2", 1, "DOLU", 2, 1, 4, 1, D.Date, D, 1, D.Date, D},
             {3, "3", "Bahçe 1", 2, "BOŞ", 3, 1, 0, 1, D.Date, D, 1, D.Date, D})
        Ekle("INSERT INTO " & F & "kasa (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", {1, "K1", "Merkez Kasa"}, {2, "K2", "Bar Kasası"})
        Ekle("INSERT INTO TBL_TASARIM (a_id, a_adi, a_turid1, a_turid2) VALUES (@p0, @p1, @p2, @p3)", {1, "Satış Faturası", "10", "T-SET"})
        ' A report of class 1 ("Genel") that lists the stock card whose id it is given: its layout
        ' is stored as the report screens store it (hex of gzip), its criterion 1 is that id.
        Dim BELLEK As New IO.MemoryStream
        Using Z As New IO.Compression.GZipStream(BELLEK, IO.Compression.CompressionMode.Compress)
            Dim YAZI() As Byte = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><Report ReportInfo.Name=""Stok Kartı""/>")
            Z.Write(YAZI, 0, YAZI.Length)
        End Using
        Ekle("INSERT INTO TBL_FR_RAPOR (a_id, a_adi, a_sinif, a_g1_id, a_g2_id, a_fadi, a_file, a_sql) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
             {1, "Stok Kartı", 1, 0, 0, "stok.frx", BitConverter.ToString(BELLEK.ToArray()).Replace("-", ""), "SELECT a_kod, a_adi, a_sfiyat FROM @tfrm@stok WHERE a_id = @1@"})
        Ekle("INSERT INTO TBL_FR_RAPKR (a_id, a_sira, a_tur, a_adi, a_kos, a_deg1, a_deg2) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)", {1, 1, "Sayı", "Stok Id", "Eşit", "", ""})
    End Sub

    Private Sub Ekle(ByVal Sql As String, ByVal ParamArray Satirlar()() As Object)
        For Each S() As Object In Satirlar
            eyaz.SQL_KOS(Sql, False, S)
        Next
    End Sub

End Module

''' <summary>One button per part; a product code box that the stock list fills, and a line for what a part hands back.</summary>
Public Class Pencere
    Inherits Form

    Private ReadOnly Kod As New TextBox With {.Text = "U1", .Width = 120}
    Private ReadOnly Sonuc As New Label With {.AutoSize = True}

    Public Sub New()
        Text = "TORREVIA: örnekler"
        ClientSize = New Size(340, 560)
        Dim P As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        Controls.Add(P)
        P.Controls.Add(New Label With {.Text = "Stok kodu:", .AutoSize = True})
        P.Controls.Add(Kod)
        Ekle(P, "Stok listesi (STOK_Y_0, A_STOK_BUL)", AddressOf Stok_Listesi)
        Ekle(P, "Stok fiyatları (STOKFIYAT)", AddressOf Stok_Fiyati)
        Ekle(P, "Ürün seçimi (urunler)", AddressOf Urun_Secimi)
        Ekle(P, "Kayıt bilgisi: masa kartı (A_INFO)", Sub() Genel.INFO_GORSER(eyaz.KUL.tfrm & "men_masa", "K", 0, 1))
        Ekle(P, "Kayıt bilgisi: fatura (A_INFO)", Sub() Genel.INFO_GORSER(eyaz.KUL.tper & "stkhmas", "H", 10, 1))
        Ekle(P, "Grafik evrak çıktısı (A_GRPYAZDIR)", AddressOf Evrak_Ciktisi)
        Ekle(P, "Rapor seçimi (Fr_rapor_Sec)", AddressOf Rapor_Secimi)
        Ekle(P, "Rapor tasarımı (FR_Tasarla)", Sub() Call New FR_Tasarla().ShowDialog())
        Ekle(P, "Alanlar (ButMekan)", AddressOf Alanlar)
        Ekle(P, "Masalar (ButMasa, xp_buton)", AddressOf Masalar)
        Ekle(P, "Masa (xpmasa)", AddressOf Masa)
        Ekle(P, "Stok grupları (SGruplar)", AddressOf Gruplar)
        Ekle(P, "Kasalar (ButKart)", AddressOf Kasalar)
        P.Controls.Add(Sonuc)
    End Sub

    Private Sub Ekle(ByVal P As Control, ByVal Yazi As String, ByVal Islem As Action)
        Dim B As New Button With {.Text = Yazi, .Width = 310}
        AddHandler B.Click, Sub() Islem()
        P.Controls.Add(B)
    End Sub

    ''' <summary>A form to hold a control, sized to it.</summary>
    Private Function Barindir(ByVal C As Control, ByVal Baslik As String) As Form
        Dim F As New Form With {.Text = Baslik, .ClientSize = C.Size}
        F.Controls.Add(C)
        Return F
    End Function

    ' F3 with Shift in a stock code box, with an empty search value: the list shows every product;
    ' a pick writes the code into the box.
    Private Sub Stok_Listesi()
        Dim F As New STOK_Y_0
        F.CAGIRAN = Me : F.METINKUTU = Kod
        F.ARA_TUR = "F3, SHİFT" : F.ARA_DEG = ""
        F.Show()
    End Sub

    ' The prices of the product in the box for customer C1; the chosen one comes back.
    Private Sub Stok_Fiyati()
        Dim F As New STOKFIYAT
        F.S_KODU.Text = Kod.Text : F.C_KODU.Text = "C1" : F.C_ADI.Text = "Ayşe Yılmaz"
        AddHandler F.Load, Sub() F.DOLDUR()
        F.ShowDialog()
        Sonuc.Text = "Fiyat: " & Trim(F.FIYAT_ADI.Text) & " = " & F.FIYAT.Text
        F.Dispose()
    End Sub

    ' The program's product picker (Genel.F_URUNLER); the chosen product comes back in Label1.
    Private Sub Urun_Secimi()
        Genel.F_URUNLER.ShowDialog()
        Sonuc.Text = "Ürün: " & Genel.F_URUNLER.Label1.Text & " (a_id " & Genel.F_URUNLER.Label1.Tag & ")"
    End Sub

    ' Invoice (type 10) number 1 on a design of its type: DIZAYN.exe is started (its stand-in
    ' writes DIZAYN.log beside itself).
    Private Sub Evrak_Ciktisi()
        Dim F As New A_GRPYAZDIR
        F.TUR = "10" : F.IDD = "1"
        F.ShowDialog()
    End Sub

    ' The reports of class 1 for stock card 1; the preview opens in the program's main window.
    ' (Not as a modal dialog: Mono disables that window meanwhile, and the preview would not load.)
    Private Sub Rapor_Secimi()
        Genel.F_Ana.Show()
        Dim F As New Fr_rapor_Sec
        F.X_SINIF = 1 : F.X_Id = 1
        F.Show()
    End Sub

    ' The areas of branch 1; choosing one names it in the title.
    Private Sub Alanlar()
        Dim M As New ButMekan
        Dim F As Form = Barindir(M, "Alanlar")
        AddHandler M.X_Eyaz_Sec, Sub(Tur As String, Id As Long, Ad As String) F.Text = "Alan " & Id & ": " & Ad
        F.Show()
        M.Yukle0(1)
    End Sub

    ' The tables of branch 1 (free ones plain, occupied ones yellow); choosing one names it in
    ' the title, the red cross closes.
    Private Sub Masalar()
        Dim M As New ButMasa
        Dim F As Form = Barindir(M, "Masalar")
        AddHandler M.X_Eyaz_Sec, Sub(Tur As String, Id As Long, Ad As String) F.Text = If(Tur = "D", "Dolu", "Boş") & " masa " & Id & ": " & Ad
        AddHandler M.X_Eyaz_Kirmizi_Cik, Sub(Tur As String) F.Close()
        F.Show()
        M.Yukle_0Sifir(1)
    End Sub

    ' One table's tile: its name, state and guests.
    Private Sub Masa()
        Dim T As DataTable = eyaz.SQL_TABLO("SELECT a_adi, a_durum, a_kisisay FROM " & eyaz.KUL.tfrm & "men_masa WHERE a_id = @p0", "T", New Object() {2})
        Dim X As New xpmasa
        X.LABEL_masa.Text = eyaz.NULA(T, 0, "a_adi")
        X.Label_ustsol.Text = eyaz.NULA(T, 0, "a_durum")
        X.Label_ustsag.Text = eyaz.NULA(T, 0, "a_kisisay") & " kişi"
        X.Label_altsol.Text = "" : X.Label_altsag.Text = "" : X.xp_bilgi.Text = ""
        Barindir(X, "Masa").Show()
    End Sub

    ' The four stock group levels, each listing the groups under the one chosen above it; the
    ' chosen groups are named in the title.
    Private Sub Gruplar()
        Dim G As New SGruplar With {.Birlikte = False}
        Dim F As Form = Barindir(G, "Stok grupları")
        For Each C As ComboBox In {G.G1, G.G2, G.G3, G.G4}
            AddHandler C.SelectedIndexChanged, Sub() F.Text = G.G1.Text & " / " & G.G2.Text & " / " & G.G3.Text & " / " & G.G4.Text
        Next
        F.Show()
        G.Calistir()
    End Sub

    ' The cash boxes, as the payment screen lists them; choosing one names it in the title.
    Private Sub Kasalar()
        Dim K As New ButKart
        Dim F As Form = Barindir(K, "Kasalar")
        AddHandler K.X_Eyaz_Sec, Sub(Tur As String, Id As Long, Ad As String) F.Text = "Kasa " & Id & ": " & Ad
        F.Show()
        K.DTX = eyaz.SQL_TABLO("Select a_id, a_kod, a_adi From " & eyaz.KUL.tfrm & "kasa", "t", False, False, False)
        K.Yukle_0Sifir()
    End Sub

End Class
