''' <summary>
''' The program's schema as ANA's "Tabloları Oluştur" / "Tabloları Güncelle" make it, and the
''' counters and balances of eyaz that write into it.
''' </summary>
Public Class SchemaTests

    ' The columns of the table (none when it does not exist).
    Private Shared Function Kolonlar(ByVal Tablo As String) As String
        ' WHERE 1 = 0 returns the columns with no rows. Each name ends with a comma, so a check
        ' for "x," fails on a longer name that only starts with x.
        Dim DT As DataTable = eyaz.SQL_TABLO("SELECT * FROM [" & Tablo & "] WHERE 1 = 0", "T", False, False, False)
        Dim S As String = ""
        For Each K As DataColumn In DT.Columns
            S &= K.ColumnName & ","
        Next
        Return S
    End Function

    ' Every table of the catalog with its columns and rows, as text.
    Private Shared Function Hepsi() As String
        Dim S As New Text.StringBuilder
        ' sysobjects with xtype 'U' lists the user tables, sorted by name so that two dumps line
        ' up.
        Dim T As DataTable = eyaz.SQL_TABLO("SELECT name FROM sysobjects WHERE xtype = 'U' ORDER BY name", "T", False, False, False)
        For Each R As DataRow In T.Rows
            S.AppendLine(R(0) & ": " & Kolonlar(R(0)))
            For Each V As DataRow In eyaz.SQL_TABLO("SELECT * FROM [" & R(0) & "]", "T", False, False, False).Rows
                S.AppendLine(String.Join("|", V.ItemArray))
            Next
        Next
        Return S.ToString()
    End Function

    ' Tables that the jobs read and write, and columns that Güncelle adds to them.
    Private Shared ReadOnly Tablolar() As String = {"tbl_firma", "tbl_user", "tbl_userfrm", "tbl_parametre", "tbl_dovkur",
        "tbl_mahalle", "tbl_il", "tbl_ilce", "tbl_ulke", "tbl_site", "tbl_DGV_COL_SET", "TBL_TASARIM", "TBL_FR_RAPOR", "TBL_FR_RAPKR",
        "TBL_FR_GRUP1", "TBL_FR_GRUP2", "TBL_FR_SINIF", "men_raserver", "tbl_001_men_adisyonmas", "tbl_001_men_yetki_user",
        "tbl_001_men_pdasiparissil", "tbl_001_cari", "tbl_001_stok", "tbl_001_stoktur", "tbl_001_stoktur3", "tbl_001_flistem",
        "tbl_001_flisted", "tbl_001_kilit", "tbl_001_kaylog", "tbl_001_maxid", "tbl_001_kasa", "tbl_001_banka", "tbl_001_stokambar",
        "tbl_001_psis", "tbl_001_puan", "tbl_001_sube", "tbl_001_men_iptal_neden", "tbl_001_01_stkhmas", "tbl_001_01_stkhdet",
        "tbl_001_01_stkcmas", "tbl_001_01_stkcdet", "tbl_001_01_nakitgc", "tbl_001_01_carihar", "tbl_001_01_maxid"}
    Private Shared ReadOnly Eklenen() As String = {"tbl_001_men_adisyon.a_master_id", "tbl_001_men_adisyon.a_adet",
        "tbl_001_men_adisyon.a_durum", "tbl_001_men_adisyon.a_satdurum", "tbl_001_men_adisyon.a_isktutar", "tbl_001_men_adskapat.a_master_id",
        "tbl_001_men_pdasiparissil.a_master_id", "tbl_001_men_pdasiparis.a_kisisay", "tbl_001_cari.a_mahid", "tbl_001_men_gtblson.a_islemyer",
        "tbl_001_men_tanim.a_adsbas"}

    <Fact>
    Public Sub Tablolari_Olustur_then_Guncelle_give_the_tables_and_columns_the_jobs_use()
        TestDb.Yeni()
        TestDb.Cevapla("Tamam")
        ' The answer is set before the click because A04_01 ends with a completion message.
        TestDb.Ana().A04_01.PerformClick()
        For Each T As String In Tablolar
            Assert.True(Kolonlar(T) <> "", T)
        Next
        ' Right after creation, adisyon has no a_master_id; only Güncelle adds that column.
        Assert.DoesNotContain("a_master_id,", Kolonlar("tbl_001_men_adisyon"))
        TestDb.Cevapla("Tamam")
        TestDb.Ana().A04_02.PerformClick()
        For Each K As String In Eklenen
            ' Each entry is split at the dot into table and column.
            Assert.Contains(K.Split("."c)(1) & ",", Kolonlar(K.Split("."c)(0)))
        Next
        Assert.Equal({"Tablo oluşturma işlemi tamamlandı", "Tablo güncelleme işlemi tamamlandı"}, TestDb.Mesajlar.ToArray())
        ' Creation also writes firm 1, named Firma 1.
        Assert.Equal("1/Firma 1", TestDb.Deger("SELECT CAST(a_id AS nvarchar(9)) + '/' + a_adi AS D FROM tbl_firma"))
    End Sub

    <Fact>
    Public Sub Tablolari_Guncelle_again_changes_nothing()
        TestDb.Kur()
        ' The full dump before and after a second Güncelle on Kur's database must match table for
        ' table, column for column and row for row.
        Dim ONCE As String = Hepsi()
        TestDb.Cevapla("Tamam")
        TestDb.Ana().A04_02.PerformClick()
        Assert.Equal(ONCE, Hepsi())
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Counters_give_the_next_number_per_document_type_and_for_customers()
        TestDb.Kur()
        ' The customer counter gives 1 and then 2, and tbl_001_maxid keeps 2 under KART.
        Assert.Equal({1L, 2L}, {eyaz.TSAY.MAX_Cari(1), eyaz.TSAY.MAX_Cari(1)})
        ' Type 10 is one counter for both SCFAT and SC (1, 2, then 3), while type 51 counts on its
        ' own from 1. tbl_001_01_maxid keeps 3 for id 10.
        Assert.Equal({1L, 2L, 1L, 3L}, {eyaz.TSAY.MAX_FIS_SCFAT(10, 1), eyaz.TSAY.MAX_FIS_SCFAT(10, 1), eyaz.TSAY.MAX_FIS_SG(51, 1), eyaz.TSAY.MAX_FIS_SC(10, 1)})
        Assert.Equal("2", TestDb.Deger("SELECT a_max AS D FROM tbl_001_maxid WHERE a_tur = 'KART' AND a_id = 1"))
        Assert.Equal("3", TestDb.Deger("SELECT a_max AS D FROM tbl_001_01_maxid WHERE a_id = 10"))
    End Sub

    Private Shared Function Bakiye() As String
        Dim DT As DataTable = eyaz.SQL_TABLO("SELECT a_bbakiye, a_abakiye, a_bakiye, a_bakiyetur FROM tbl_001_cari WHERE a_id = 7", "T", False, False, False)
        Return eyaz.NULD(DT, 0, "a_bbakiye") & "/" & eyaz.NULD(DT, 0, "a_abakiye") & "/" & eyaz.NULD(DT, 0, "a_bakiye") & "/" & eyaz.NULA(DT, 0, "a_bakiyetur")
    End Function

    <Fact>
    Public Sub Customer_balance_follows_debit_and_credit()
        TestDb.Kur()
        eyaz.SQL_KOS("INSERT INTO tbl_001_cari (a_id, a_kod, a_adi) VALUES (7, '7', N'Mehmet Kaya')")
        ' B+ 100 gives 100/0/100 with side B.
        eyaz.BG.cari_guncelle(7, 100, "B+")
        Assert.Equal("100/0/100/B", Bakiye())
        ' A+ 150.5 gives 150.5 − 100 = 50.5, and the side turns to A.
        eyaz.BG.cari_guncelle(7, 150.5, "A+")
        Assert.Equal("100/150.5/50.5/A", Bakiye())
    End Sub

End Class
