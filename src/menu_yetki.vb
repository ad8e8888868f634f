''' <summary>
''' Builds an in-memory table of the application's menu entries, filtered by a package number. The
''' constructor first adds eight string columns. It then maps PaketNo to one of the three
''' package-flag columns and stores that column name in PAKET. Last, it calls TYukle, which passes
''' each hard-coded entry to SYukle. SYukle keeps a row only when that entry's flag in the chosen
''' package column is "E". This order matters, because SYukle reads each row through PAKET, which
''' must already name an existing column.
''' </summary>
Public Class menu_yetki

    ''' <summary>
    ''' Public result table named "yetki". After construction it holds only the entries that passed
    ''' the package filter, in the order TYukle adds them.
    ''' </summary>
    Public tablo As DataTable = New DataTable("yetki")

    ''' <summary>
    ''' Name of the package column used as the filter. It stays empty until the constructor's Select
    ''' Case sets it to "a_p1", "a_p2" or "a_p3".
    ''' </summary>
    Public PAKET As String = ""

    Public Sub New(ByVal PaketNo As Int64)
        tablo.Columns.Add("a_name", GetType(System.String))
        tablo.Columns.Add("a_menukod", GetType(System.String))
        tablo.Columns.Add("a_menuadi", GetType(System.String))
        tablo.Columns.Add("a_menutur", GetType(System.String))
        tablo.Columns.Add("a_yetki", GetType(System.String))
        tablo.Columns.Add("a_p1", GetType(System.String))
        tablo.Columns.Add("a_p2", GetType(System.String))
        tablo.Columns.Add("a_p3", GetType(System.String))
        ' Values 1 and 2 pick their own columns, while 3 and anything else fall to a_p3. For
        ' example, PaketNo 2 gives "a_p2", and 0 or 7 give "a_p3".
        Select Case PaketNo
            Case 1
                PAKET = "a_p1"
            Case 2
                PAKET = "a_p2"
            Case 3
                PAKET = "a_p3"
            Case Else
                PAKET = "a_p3"
        End Select
        ' This runs last because SYukle indexes each row by PAKET. If PAKET were still empty, that
        ' lookup would throw, since a DataRow has no column with that name.
        TYukle()
    End Sub
    ''' <summary>
    ''' Parameters are positional: N, K, A and T fill the name, code, caption and type columns, Y
    ''' fills a_yetki, and P1 to P3 are the per-package flags compared against "E".
    ''' </summary>
    Private Sub SYukle(ByVal N As String, ByVal K As String, ByVal A As String, ByVal T As String, ByVal Y As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String)
        Dim r As DataRow = tablo.NewRow
        ' Trim strips the padding that keeps TYukle's literals aligned, so "A01        " is stored
        ' as "A01". Y and the package flags are not trimmed and must be exactly "E" to count.
        r("a_name") = Trim(N)
        r("a_menukod") = Trim(K)
        r("a_menuadi") = Trim(A)
        r("a_menutur") = Trim(T)
        r("a_yetki") = Y
        r("a_p1") = P1
        r("a_p2") = P2
        r("a_p3") = P3
        ' The row comes from NewRow but joins the table only when its package flag is "E";
        ' otherwise it is dropped. Every entry in TYukle carries "E" in all three package columns,
        ' so today every package gets every row.
        If r(PAKET) = "E" Then tablo.Rows.Add(r)
    End Sub
    ''' <summary>
    ''' Row order follows these calls, not the codes. Each top-level entry such as "A01" with code
    ''' "01" is followed by its "A01_xx" entries with codes "01.xx".
    ''' </summary>
    Private Sub TYukle()

        SYukle("A01        ", "01      ", "Tanımlar                        ", "M", "E", "E", "E", "E")

        SYukle("A01_01     ", "01.01   ", "Şube Tanımları                  ", "K", "E", "E", "E", "E")
        SYukle("A01_02     ", "01.02   ", "Mekan Tanımları                 ", "K", "E", "E", "E", "E")
        SYukle("A01_03     ", "01.03   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A01_04     ", "01.04   ", "Mutfak Tanımları                ", "K", "E", "E", "E", "E")
        SYukle("A01_05     ", "01.05   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A01_06     ", "01.06   ", "Masa Tanımları                  ", "K", "E", "E", "E", "E")
        SYukle("A01_07     ", "01.07   ", "Masa Yerleşim Haritası          ", "K", "E", "E", "E", "E")
        SYukle("A01_08     ", "01.08   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A01_09     ", "01.09   ", "Ürün Panel Tanımları            ", "K", "E", "E", "E", "E")
        SYukle("A01_10     ", "01.10   ", "Ürün Menü Tanımları             ", "K", "E", "E", "E", "E")
        SYukle("A01_11     ", "01.11   ", "Ürün Serbest Menü Tanımları     ", "K", "E", "E", "E", "E")
        SYukle("A01_12     ", "01.12   ", "-                               ", "M", "E", "E", "E", "E")
        ' A01_16 and A01_17 are added before A01_13, so they appear ahead of it in the table.
        SYukle("A01_16     ", "01.16   ", "Seçmeli Ürün Menü Panelleri     ", "K", "E", "E", "E", "E")
        SYukle("A01_17     ", "01.17   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A01_13     ", "01.13   ", "Ürün Detay Tanımları            ", "K", "E", "E", "E", "E")
        SYukle("A01_14     ", "01.14   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A01_15     ", "01.15   ", "Ürün İptal Nedenleri            ", "K", "E", "E", "E", "E")
        SYukle("A01_18     ", "A01_18  ", "Kullanıcı(Yetkileri)            ", "K", "E", "E", "E", "E")

        SYukle("A02        ", "02      ", "İşlemler                        ", "M", "E", "E", "E", "E")

        SYukle("A02_01     ", "02.01   ", "Müşteri Tanıtma                 ", "K", "E", "E", "E", "E")
        SYukle("A02_02     ", "02.02   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A02_03     ", "02.03   ", "Adisyon Penceresi               ", "M", "E", "E", "E", "E")
        SYukle("A02_04     ", "02.04   ", "Paket Adisyon                   ", "M", "E", "E", "E", "E")
        SYukle("A02_05     ", "02.05   ", "Hızlı Adisyon                   ", "M", "E", "E", "E", "E")
        SYukle("A02_06     ", "02.06   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A02_07     ", "02.07   ", "Telefon Araması Yakala          ", "M", "E", "E", "E", "E")
        SYukle("A02_08     ", "02.08   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A02_09     ", "02.09   ", "Depo Transfer İstek Formu       ", "M", "E", "E", "E", "E")
        SYukle("A02_10     ", "02.10   ", "Depo Transfer İstek Yönetimi    ", "M", "E", "E", "E", "E")
        SYukle("A02_11     ", "02.11   ", "Sipariş Takibi                  ", "M", "E", "E", "E", "E")
        SYukle("A02_12     ", "02.12   ", "Cari Hesap Tahsilat             ", "M", "E", "E", "E", "E")

        SYukle("A03        ", "03      ", "Raporlar                        ", "M", "E", "E", "E", "E")

        SYukle("A03_01     ", "03.01   ", "Gün Sonu Raporu                 ", "M", "E", "E", "E", "E")
        SYukle("A03_02     ", "03.02   ", "Günlük Satışlar                 ", "M", "E", "E", "E", "E")
        SYukle("A03_03     ", "03.03   ", "Şube Listesi                    ", "M", "E", "E", "E", "E")
        SYukle("A03_04     ", "03.04   ", "Mekan Listesi                   ", "M", "E", "E", "E", "E")
        SYukle("A03_05     ", "03.05   ", "Masa Listesi                    ", "M", "E", "E", "E", "E")

        ' A03_08 and its two entries with three-part codes, 03.08.01 and 03.08.02, are added
        ' before A03_06 and A03_07.
        SYukle("A03_08     ", "03.08   ", "Masa İstatistik                 ", "M", "E", "E", "E", "E")
        SYukle("A03_08_01  ", "03.08.01", "Masa Tutar Grafiği              ", "M", "E", "E", "E", "E")
        SYukle("A03_08_02  ", "03.08.02", "Masa Kullanım Grafiği           ", "M", "E", "E", "E", "E")

        SYukle("A03_06     ", "03.06   ", "Restorant Gün Sonu Raporu       ", "M", "E", "E", "E", "E")
        SYukle("A03_07     ", "03.07   ", "İşletme Gün Sonu Raporu         ", "M", "E", "E", "E", "E")
        SYukle("A03_09     ", "03.09   ", "Satış / Tahsilat Raporları      ", "M", "E", "E", "E", "E")

        ' The settings group, A04, lists twelve entries, from 04.01 to 04.12.
        SYukle("A04        ", "04      ", "Ayarlar                         ", "M", "E", "E", "E", "E")

        SYukle("A04_01     ", "04.01   ", "Tabloları Oluştur               ", "M", "E", "E", "E", "E")
        SYukle("A04_02     ", "04.02   ", "Tabloları Güncelle              ", "M", "E", "E", "E", "E")
        SYukle("A04_03     ", "04.03   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A04_04     ", "04.04   ", "Klavyeyi Gizle                  ", "M", "E", "E", "E", "E")
        SYukle("A04_05     ", "04.05   ", "Klavyeyi Göster                 ", "M", "E", "E", "E", "E")
        SYukle("A04_06     ", "04.06   ", "-                               ", "M", "E", "E", "E", "E")
        SYukle("A04_07     ", "04.07   ", "Stok Bakım                      ", "M", "E", "E", "E", "E")
        SYukle("A04_08     ", "04.08   ", "Fatura Bakım                    ", "M", "E", "E", "E", "E")
        SYukle("A04_09     ", "04.09   ", "Tanımlar                        ", "M", "E", "E", "E", "E")
        SYukle("A04_10     ", "04.10   ", "PDA Tanımları                   ", "M", "E", "E", "E", "E")
        SYukle("A04_11     ", "04.11   ", "PSERVER Tanımları               ", "M", "E", "E", "E", "E")
        SYukle("A04_12     ", "04.12   ", "Kullanıcı Form Yetkileri        ", "M", "E", "E", "E", "E")

        ' The A05 group is added last, so its two entries are the final rows in the table.
        SYukle("A05        ", "05      ", "Çıkış                           ", "M", "E", "E", "E", "E")

        SYukle("A05_01     ", "05.01   ", "Yazılım Hakkında                ", "M", "E", "E", "E", "E")
        SYukle("A05_02     ", "05.02   ", "Çıkış                           ", "M", "E", "E", "E", "E")

    End Sub

End Class
