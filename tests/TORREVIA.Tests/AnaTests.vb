''' <summary>
''' The jobs of the main window (ANA): its menus and buttons, the forms they open, driven as a
''' person would, each on a new database.
''' </summary>
Public Class AnaTests

    ' The main window, shown once (it opens the caller-ID listener as its MDI child).
    Private Shared Function Ana() As TORREVIA.ANA
        If Not TORREVIA.Genel.F_Ana.Visible Then TORREVIA.Genel.F_Ana.Show()
        TestDb.Bekle(100)
        Return TORREVIA.Genel.F_Ana
    End Function

    ' The last open form of type T (an MDI child that a menu item opened).
    Private Shared Function Son(Of T As Form)() As T
        Dim F As T = Nothing
        For Each A As Form In Application.OpenForms
            If TypeOf A Is T Then F = DirectCast(A, T)
        Next
        Return F
    End Function

    ' Clicks a cell of a plain grid as the mouse does (CurrentCell, then CellClick).
    Private Shared Sub Tikla(ByVal G As DataGridView, ByVal Kolon As String, ByVal Satir As Integer)
        G.CurrentCell = G(Kolon, Satir)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(G, {New DataGridViewCellEventArgs(G.Columns(Kolon).Index, Satir)})
    End Sub

    ' The grid row whose column Kolon shows Deger (-1 when none).
    Private Shared Function Satir(ByVal G As DataGridView, ByVal Kolon As String, ByVal Deger As String) As Integer
        For I As Integer = 0 To G.Rows.Count - 1
            If CStr(G(Kolon, I).Value & "") = Deger Then Return I
        Next
        Return -1
    End Function

    Private Shared Function Deger(ByVal Sql As String) As String
        Return eyaz.NULA(eyaz.SQL_TABLO(Sql, "T", False, False, False), 0, "D")
    End Function

    ' Runs Islem on the dialog of type T that Ac opens, and rethrows what failed in it.
    Private Shared Sub Diyalog(Of T As Form)(ByVal Ac As Action, ByVal Islem As Action(Of T))
        Dim HATA As Exception = Nothing
        TestDb.Acilinca(Of T)(Sub(F)
                                  Try
                                      Islem(F)
                                  Catch ex As Exception
                                      HATA = ex
                                      F.Dispose()
                                  End Try
                              End Sub)
        Ac()
        TestDb.Bekle()
        If HATA IsNot Nothing Then Throw New Exception("In " & GetType(T).Name, HATA)
    End Sub

    ' "Standart Adres Tanımları Yükle": the address files beside the program into the tables.
    Private Shared Sub Adres_Yukle()
        TestDb.Cevapla("Tamam")
        Ana().A01_09.PerformClick()
    End Sub

    ' A neighbourhood added through "Mahalle Tanımları" (Ankara / Çankaya, company 1, Merkez).
    Private Shared Sub Mahalle_Ekle(ByVal Ad As String)
        Diyalog(Of TORREVIA.mahalle)(Sub() Ana().A01_02.PerformClick(),
            Sub(F)
                F.Tmetin1.Metin.Text = Ad
                F.Tmetin2.Metin.Text = "1"
                F.Button2.PerformClick()
                F.B_Cik2.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub Adres_Tanimlari_Yukle_fills_country_provinces_and_districts_from_the_files()
        TestDb.Kur()
        Adres_Yukle()
        Assert.Equal("Aktarım Tamamlandı.", TestDb.Mesajlar(0))
        Assert.Equal("1", Deger("SELECT COUNT(*) AS D FROM tbl_ULKE"))
        Assert.Equal("4", Deger("SELECT COUNT(*) AS D FROM tbl_il"))
        Assert.Equal("13", Deger("SELECT COUNT(*) AS D FROM tbl_ilce"))
        Assert.Equal("Türkiye", Deger("SELECT a_adi AS D FROM tbl_ulke WHERE a_id = 90"))
        Assert.Equal("90", Deger("SELECT a_ulkeid AS D FROM tbl_il WHERE a_adi = N'İstanbul'"))
        Assert.Equal("34", Deger("SELECT a_bid AS D FROM tbl_ilce WHERE a_adi = N'Kadıköy'"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Il_Ilce_Tanimlari_add_rename_and_delete_a_province_and_its_district()
        TestDb.Kur()
        Dim ARA As New List(Of String)
        Diyalog(Of TORREVIA.ulkeil)(Sub() Ana().A01_01.PerformClick(),
            Sub(F)
                F.Tmetin1.Metin.Text = "Kırşehir" : F.Tmetin2.Metin.Text = "40"
                F.Button2.PerformClick()
                Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Kırşehir"))
                F.Tmetin1.Metin.Text = "Nevşehir" : F.Tmetin2.Metin.Text = "50"
                F.Button1.PerformClick()
                Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Nevşehir"))
                F.Tmetin3.Metin.Text = "Avanos" : F.Tmetin4.Metin.Text = "1"
                F.Button6.PerformClick()
                Tikla(F.DGV2, "a_adi", Satir(F.DGV2, "a_adi", "Avanos"))
                F.Tmetin3.Metin.Text = "Ürgüp"
                F.Button5.PerformClick()
                ARA.Add(Deger("SELECT a_adi + '/' + CAST(a_sira AS nvarchar(10)) AS D FROM tbl_il"))
                ARA.Add(Deger("SELECT a_adi AS D FROM tbl_ilce WHERE a_bid = 1 AND a_id = 1"))
                ' A province with a district is not deleted.
                TestDb.Cevapla("Tamam")
                F.Button3.PerformClick()
                ARA.Add(Deger("SELECT COUNT(*) AS D FROM tbl_il"))
                Tikla(F.DGV2, "a_adi", Satir(F.DGV2, "a_adi", "Ürgüp"))
                F.Button4.PerformClick()
                F.Button3.PerformClick()
                F.CIKIS.PerformClick()
            End Sub)
        Assert.Equal({"Nevşehir/50", "Ürgüp", "1"}, ARA.ToArray())
        Assert.Equal("Branşın alt branşları vardır.Lütfen önce alt branşları siliniz.", TestDb.Mesajlar(0))
        Assert.Equal("0", Deger("SELECT COUNT(*) AS D FROM tbl_ilce"))
        Assert.Equal("0", Deger("SELECT COUNT(*) AS D FROM tbl_il"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Mahalle_Tanimlari_add_rename_and_delete_a_neighbourhood()
        TestDb.Kur()
        Adres_Yukle()
        Dim ARA As New List(Of String)
        Diyalog(Of TORREVIA.mahalle)(Sub() Ana().A01_02.PerformClick(),
            Sub(F)
                ARA.Add(F.ComboBox5.Text & "/" & F.ComboBox2.Text & "/" & F.ComboBox6.Text & "/" & F.ComboBox3.Text & "/" & F.ComboBox1.Text)
                F.Tmetin1.Metin.Text = "Bahçelievler" : F.Tmetin2.Metin.Text = "3"
                F.Button2.PerformClick()
                ARA.Add(CStr(F.DGV1.Rows.Count))
                Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Bahçelievler"))
                F.Tmetin1.Metin.Text = "Emek"
                F.Button1.PerformClick()
                ARA.Add(Deger("SELECT a_adi + '/' + CAST(a_ulkeid AS nvarchar(9)) + '/' + CAST(a_ilid AS nvarchar(9)) + '/' + CAST(a_ilceid AS nvarchar(9)) + '/' + CAST(a_sirketid AS nvarchar(9)) + '/' + CAST(a_subeid AS nvarchar(9)) AS D FROM tbl_mahalle"))
                Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Emek"))
                F.Button3.PerformClick()
                ARA.Add(CStr(F.DGV1.Rows.Count))
                F.B_Cik2.PerformClick()
            End Sub)
        Assert.Equal({"Türkiye/Ankara/Çankaya/Firma 1/Merkez", "1", "Emek/90/6/1/1/1", "0"}, ARA.ToArray())
        Assert.Equal("0", Deger("SELECT COUNT(*) AS D FROM tbl_mahalle"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Site_Tanimlari_add_rename_and_delete_a_site_of_a_neighbourhood()
        TestDb.Kur()
        Adres_Yukle()
        Mahalle_Ekle("Bahçelievler")
        Ana().SiteTanımlarıToolStripMenuItem.PerformClick()
        Dim F As TORREVIA.SiteTanim = Son(Of TORREVIA.SiteTanim)()
        Try
            Assert.Equal("Bahçelievler", F.ComboBox1.Text)
            F.Tmetin1.Metin.Text = "Papatya Sitesi" : F.Tmetin2.Metin.Text = "2"
            F.Button2.PerformClick()
            Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Papatya Sitesi"))
            F.Tmetin1.Metin.Text = "Lale Sitesi"
            F.Button1.PerformClick()
            Assert.Equal("Lale Sitesi/2/1", Deger("SELECT a_adi + '/' + CAST(a_sira AS nvarchar(9)) + '/' + CAST(a_mahid AS nvarchar(9)) AS D FROM tbl_site"))
            Assert.Equal(0, Satir(F.DGV1, "a_adi", "Lale Sitesi"))
            Tikla(F.DGV1, "a_adi", 0)
            F.Button3.PerformClick()
            Assert.Equal(0, F.DGV1.Rows.Count)
            Assert.Equal("0", Deger("SELECT COUNT(*) AS D FROM tbl_site"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

End Class
