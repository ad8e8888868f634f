''' <summary>
''' The jobs of the main window (ANA): its menus and buttons, the forms they open, driven as a
''' person would, each on a new database.
''' </summary>
Public Class AnaTests
    Inherits FormTestleri

    ' The last open form of type T (an MDI child that a menu item opened).
    Private Shared Function Son(Of T As Form)() As T
        ' Each matching form overwrites F, so the last match in Application.OpenForms is returned.
        ' If no open form is of type T, the result is Nothing.
        Dim F As T = Nothing
        For Each A As Form In Application.OpenForms
            If TypeOf A Is T Then F = DirectCast(A, T)
        Next
        Return F
    End Function

    ' The grid row whose column Kolon shows Deger (-1 when none).
    Private Shared Function Satir(ByVal G As DataGridView, ByVal Kolon As String, ByVal Deger As String) As Integer
        ' This scans rows in order and returns the first match. Joining with "" turns an empty or
        ' DBNull cell into "", so such a cell matches Deger "" and never throws.
        For I As Integer = 0 To G.Rows.Count - 1
            If CStr(G(Kolon, I).Value & "") = Deger Then Return I
        Next
        Return -1
    End Function

    ' "Standart Adres Tanımları Yükle": the address files beside the program into the tables.
    Private Shared Sub Adres_Yukle()
        ' The answer "Tamam" is set before the click because the click shows a message box. The
        ' load tests read that message back as Mesajlar(0).
        TestDb.Cevapla("Tamam")
        TestDb.Ana().A01_09.PerformClick()
    End Sub

    ' A neighbourhood added through "Mahalle Tanımları" (Ankara / Çankaya, company 1, Merkez).
    Private Shared Sub Mahalle_Ekle(ByVal Ad As String)
        ' Diyalog runs the first action to open the form and the second on the open form. Button2
        ' adds the row with order 1 and B_Cik2 closes the form. The neighbourhood is then the only
        ' one, with id 1, which later tests use.
        TestDb.Diyalog(Of TORREVIA.mahalle)(Sub() TestDb.Ana().A01_02.PerformClick(),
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
        ' These counts are what the address files beside the test program yield; a change to those
        ' files changes these numbers.
        Assert.Equal("Aktarım Tamamlandı.", TestDb.Mesajlar(0))
        Assert.Equal("1", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_ULKE"))
        Assert.Equal("4", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_il"))
        Assert.Equal("13", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_ilce"))
        Assert.Equal("Türkiye", TestDb.Deger("SELECT a_adi AS D FROM tbl_ulke WHERE a_id = 90"))
        Assert.Equal("90", TestDb.Deger("SELECT a_ulkeid AS D FROM tbl_il WHERE a_adi = N'İstanbul'"))
        Assert.Equal("34", TestDb.Deger("SELECT a_bid AS D FROM tbl_ilce WHERE a_adi = N'Kadıköy'"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    ' Enter in an order field, then Enter on the button it moved the focus to.
    Private Shared Sub Enter_Bas(ByVal F As Form, ByVal Kutu As TextBox)
        ' OnKeyPress is protected, so reflection raises it with character 13. The text box's own
        ' handlers then see Enter as if it were typed.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Kutu, {New KeyPressEventArgs(Chr(13))})
        Dim C As Control = F.ActiveControl
        ' Focus can sit inside nested containers, such as user controls or panels. The loop
        ' follows ActiveControl down to the innermost focused control. If that control is not a
        ' Button, the DirectCast below throws InvalidCastException.
        While TypeOf C Is ContainerControl AndAlso DirectCast(C, ContainerControl).ActiveControl IsNot Nothing
            C = DirectCast(C, ContainerControl).ActiveControl
        End While
        DirectCast(C, Button).PerformClick()
    End Sub

    <Fact>
    Public Sub Il_Ilce_Tanimlari_add_rename_and_delete_a_province_and_its_district()
        TestDb.Kur()
        ' ARA collects values read while the form is still open. The single assertion after the
        ' dialog compares them in order: {"2", "2", "Nevşehir/50", "Ürgüp", "2"}.
        Dim ARA As New List(Of String)
        TestDb.Diyalog(Of TORREVIA.ulkeil)(Sub() TestDb.Ana().A01_01.PerformClick(),
            Sub(F)
                ' With no province yet, a district is not added.
                F.Tmetin3.Metin.Text = "Avanos"
                F.Button6.PerformClick()
                ' Button2 adds a province, and Tmetin2 carries its order number.
                F.Tmetin1.Metin.Text = "Kırşehir" : F.Tmetin2.Metin.Text = "40"
                F.Button2.PerformClick()
                TestDb.Hucre_Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Kırşehir"))
                F.Tmetin1.Metin.Text = "Nevşehir" : F.Tmetin2.Metin.Text = "50"
                ' Button1 changes the selected province. Kırşehir/40 becomes Nevşehir/50 in the
                ' same row, so the table still holds only one province.
                F.Button1.PerformClick()
                ' After a change, a new one entered with Enter is added as a new row.
                F.Tmetin1.Metin.Text = "Aksaray" : F.Tmetin2.Metin.Text = "60"
                Enter_Bas(F, F.Tmetin2.Metin)
                TestDb.Hucre_Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Nevşehir"))
                F.Tmetin3.Metin.Text = "Avanos" : F.Tmetin4.Metin.Text = "1"
                ' Button6 adds a district under the selected province, here Avanos with order 1
                ' under Nevşehir.
                F.Button6.PerformClick()
                TestDb.Hucre_Tikla(F.DGV2, "a_adi", Satir(F.DGV2, "a_adi", "Avanos"))
                F.Tmetin3.Metin.Text = "Ürgüp"
                ' Button5 renames the selected district. Avanos becomes Ürgüp, still the first
                ' district of the first province.
                F.Button5.PerformClick()
                F.Tmetin3.Metin.Text = "Göreme" : F.Tmetin4.Metin.Text = "2"
                Enter_Bas(F, F.Tmetin4.Metin)
                ' The expected values are two provinces (Nevşehir and Aksaray) and two districts
                ' (Ürgüp and Göreme).
                ARA.Add(TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_il WHERE a_adi IN (N'Nevşehir', N'Aksaray')"))
                ARA.Add(TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_ilce WHERE a_adi IN (N'Ürgüp', N'Göreme')"))
                TestDb.Hucre_Tikla(F.DGV2, "a_adi", Satir(F.DGV2, "a_adi", "Göreme"))
                ' A district is not renamed to another's name of the same province.
                F.Tmetin3.Metin.Text = "Ürgüp"
                TestDb.Cevapla("Tamam")
                ' The rename is refused with "Ürgüp adlı bir ilçe kayıtlarda var.", the first
                ' expected message. Göreme stays selected, so Button4 then deletes Göreme.
                F.Button5.PerformClick()
                F.Button4.PerformClick()
                ' The first row read back is "Nevşehir/50", which shows the rename kept the
                ' changed order.
                ARA.Add(TestDb.Deger("SELECT a_adi + '/' + CAST(a_sira AS nvarchar(10)) AS D FROM tbl_il"))
                ' After Göreme's deletion, the district with a_bid 1 and a_id 1 is still Ürgüp.
                ARA.Add(TestDb.Deger("SELECT a_adi AS D FROM tbl_ilce WHERE a_bid = 1 AND a_id = 1"))
                ' A province with a district is not deleted.
                TestDb.Cevapla("Tamam")
                ' This click shows the second expected message, and tbl_il keeps its 2 rows.
                F.Button3.PerformClick()
                ARA.Add(TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_il"))
                TestDb.Hucre_Tikla(F.DGV2, "a_adi", Satir(F.DGV2, "a_adi", "Ürgüp"))
                ' Button4 deletes Ürgüp, which leaves the province without districts. Button3 then
                ' deletes Nevşehir, so only Aksaray remains and tbl_ilce is empty.
                F.Button4.PerformClick()
                F.Button3.PerformClick()
                F.CIKIS.PerformClick()
            End Sub)
        Assert.Equal({"2", "2", "Nevşehir/50", "Ürgüp", "2"}, ARA.ToArray())
        ' Only the refused rename and the refused delete show messages; the successful adds,
        ' changes and deletes show none here.
        Assert.Equal({"Ürgüp adlı bir ilçe kayıtlarda var.", "Branşın alt branşları vardır.Lütfen önce alt branşları siliniz."}, TestDb.Mesajlar.ToArray())
        Assert.Equal("0", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_ilce"))
        Assert.Equal("Aksaray", TestDb.Deger("SELECT a_adi AS D FROM tbl_il"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Mahalle_Tanimlari_add_rename_and_delete_a_neighbourhood()
        TestDb.Kur()
        Adres_Yukle()
        Dim ARA As New List(Of String)
        TestDb.Diyalog(Of TORREVIA.mahalle)(Sub() TestDb.Ana().A01_02.PerformClick(),
            Sub(F)
                ' The five combo boxes start preselected: country, province, district, company and
                ' branch.
                ARA.Add(F.ComboBox5.Text & "/" & F.ComboBox2.Text & "/" & F.ComboBox6.Text & "/" & F.ComboBox3.Text & "/" & F.ComboBox1.Text)
                F.Tmetin1.Metin.Text = "Bahçelievler" : F.Tmetin2.Metin.Text = "3"
                F.Button2.PerformClick()
                ' Rows.Count is taken right after the add, so it also shows the grid reloads after
                ' each change.
                ARA.Add(CStr(F.DGV1.Rows.Count))
                TestDb.Hucre_Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Bahçelievler"))
                F.Tmetin1.Metin.Text = "Emek"
                F.Button1.PerformClick()
                ' The record stores ids, not names: country 90, province 6, district 1, company 1
                ' and branch 1, matching the preselected combos.
                ARA.Add(TestDb.Deger("SELECT a_adi + '/' + CAST(a_ulkeid AS nvarchar(9)) + '/' + CAST(a_ilid AS nvarchar(9)) + '/' + CAST(a_ilceid AS nvarchar(9)) + '/' + CAST(a_sirketid AS nvarchar(9)) + '/' + CAST(a_subeid AS nvarchar(9)) AS D FROM tbl_mahalle"))
                TestDb.Hucre_Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Emek"))
                F.Button3.PerformClick()
                ARA.Add(CStr(F.DGV1.Rows.Count))
                F.B_Cik2.PerformClick()
            End Sub)
        Assert.Equal({"Türkiye/Ankara/Çankaya/Firma 1/Merkez", "1", "Emek/90/6/1/1/1", "0"}, ARA.ToArray())
        Assert.Equal("0", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_mahalle"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Site_Tanimlari_add_rename_and_delete_a_site_of_a_neighbourhood()
        TestDb.Kur()
        Adres_Yukle()
        Mahalle_Ekle("Bahçelievler")
        ' Site Tanımları opens as an MDI child, not as a modal dialog. Son finds it, and Finally
        ' disposes it so it does not stay open into later tests.
        TestDb.Ana().SiteTanımlarıToolStripMenuItem.PerformClick()
        Dim F As TORREVIA.SiteTanim = Son(Of TORREVIA.SiteTanim)()
        Try
            ' The neighbourhood combo preselects the single neighbourhood that Mahalle_Ekle added.
            Assert.Equal("Bahçelievler", F.ComboBox1.Text)
            F.Tmetin1.Metin.Text = "Papatya Sitesi" : F.Tmetin2.Metin.Text = "2"
            F.Button2.PerformClick()
            TestDb.Hucre_Tikla(F.DGV1, "a_adi", Satir(F.DGV1, "a_adi", "Papatya Sitesi"))
            F.Tmetin1.Metin.Text = "Lale Sitesi"
            F.Button1.PerformClick()
            ' The value "Lale Sitesi/2/1" is the new name, the order 2 and a_mahid 1, the
            ' neighbourhood's id.
            Assert.Equal("Lale Sitesi/2/1", TestDb.Deger("SELECT a_adi + '/' + CAST(a_sira AS nvarchar(9)) + '/' + CAST(a_mahid AS nvarchar(9)) AS D FROM tbl_site"))
            Assert.Equal(0, Satir(F.DGV1, "a_adi", "Lale Sitesi"))
            TestDb.Hucre_Tikla(F.DGV1, "a_adi", 0)
            F.Button3.PerformClick()
            Assert.Equal(0, F.DGV1.Rows.Count)
            Assert.Equal("0", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_site"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Musteri_Tanitma_saves_a_new_customer_finds_it_by_phone_and_changes_it()
        TestDb.Kur()
        Adres_Yukle()
        Mahalle_Ekle("Bahçelievler")
        TestDb.Ana().A02_01.PerformClick()
        Dim F As TORREVIA.Info_1 = Son(Of TORREVIA.Info_1)()
        F.TELEFON.Text = "05321234567"
        F.B_Bul.PerformClick()
        ' A phone number with no customer yields "YENİ MÜŞTERİ" in L_KOD, and saving then inserts
        ' a new customer.
        Assert.Equal("YENİ MÜŞTERİ", F.L_KOD.Text)
        F.T_ADI.Text = "Ayşe Yılmaz" : F.T_ADRES1.Text = "Lale Sok. 5" : F.T_ADRES2.Text = "D:3"
        ' Index 0 is the only neighbourhood, Bahçelievler.
        F.CB_MAHALLE.SelectedIndex = 0
        TestDb.Cevapla("Tamam")
        F.B_Kaydet.PerformClick()
        ' The form is disposed before the check so that the next menu click opens a fresh Info_1,
        ' which Son then finds.
        F.Dispose()
        ' The first customer gets a_id 1 and code "1". The phone is stored in a_ftel, and a_mahid
        ' is 1.
        Assert.Equal("1/1/Ayşe Yılmaz/Lale Sok. 5/D:3/1/05321234567", TestDb.Deger("SELECT CAST(a_id AS nvarchar(9)) + '/' + a_kod + '/' + a_adi + '/' + a_fadres1 + '/' + a_fadres2 + '/' + CAST(a_mahid AS nvarchar(9)) + '/' + a_ftel AS D FROM tbl_001_cari"))

        TestDb.Ana().A02_01.PerformClick()
        F = Son(Of TORREVIA.Info_1)()
        Try
            F.TELEFON.Text = "05321234567"
            F.B_Bul.PerformClick()
            ' The search fills every field back from the saved record, and the neighbourhood combo
            ' shows the name, not the id.
            Assert.Equal({"1", "Ayşe Yılmaz", "Lale Sok. 5", "D:3", "Bahçelievler"}, {F.L_KOD.Text, F.T_ADI.Text, F.T_ADRES1.Text, F.T_ADRES2.Text, F.CB_MAHALLE.Text})
            F.T_ADI.Text = "Ayşe Demir" : F.T_ADRES1.Text = "Gül Sok. 8"
            TestDb.Cevapla("Tamam")
            F.B_Kaydet.PerformClick()
        Finally
            F.Dispose()
        End Try
        ' COUNT stays 1, so the second save updated the customer rather than adding a second one.
        Assert.Equal("1/Ayşe Demir/Gül Sok. 8", TestDb.Deger("SELECT CAST(COUNT(*) AS nvarchar(9)) + '/' + MAX(a_adi) + '/' + MAX(a_fadres1) AS D FROM tbl_001_cari"))
        ' GetRange(1, 2) skips index 0, which holds the address-load message, and takes the two
        ' save messages.
        Assert.Equal({"Kayıt Eklendi", "Kayıt Güncellendi"}, TestDb.Mesajlar.GetRange(1, 2).ToArray())
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Telefon_Aramasi_Yakala_a_ring_opens_the_callers_customer_card()
        TestDb.Kur()
        ' The row is inserted straight into the table with only a mobile number in a_fgsm. The
        ' ring below must find the customer by that column.
        eyaz.SQL_KOS("INSERT INTO tbl_001_cari (a_id, a_kod, a_adi, a_fgsm) VALUES (7, '7', N'Mehmet Kaya', '05329876543')")
        ' Closing the listener only hides it; the menu item shows it again.
        TestDb.Ana()
        TORREVIA.callid.TEL_YAKALA.Close()
        Assert.False(TORREVIA.callid.TEL_YAKALA.Visible)
        ' A02_07 shows the listener again after it was hidden.
        TestDb.Ana().A02_07.PerformClick()
        Assert.True(TORREVIA.callid.TEL_YAKALA.Visible)
        ' The path comes from the test configuration and is made absolute. It is then deleted in
        ' Finally so that later runs start without a pending number.
        Dim DOSYA As String = Path.GetFullPath(System.Configuration.ConfigurationManager.AppSettings("CallerIdFile"))
        Dim F As TORREVIA.Info_1 = Nothing
        Try
            ' A line holding the number is appended to the file, and the listener reacts to it.
            File.AppendAllText(DOSYA, "05329876543" & vbLf)
            ' The loop polls up to 30 times at 100 ms each, letting the UI process the ring, until
            ' an Info_1 form appears.
            For I As Integer = 1 To 30
                TestDb.Bekle(100)
                F = Son(Of TORREVIA.Info_1)()
                If F IsNot Nothing Then Exit For
            Next
            Assert.NotNull(F)
            ' The customer card opens as a child of the main window F_Ana.
            Assert.Same(TORREVIA.Genel.F_Ana, F.MdiParent)
            Assert.Equal({"05329876543", "7", "Mehmet Kaya"}, {F.TELEFON.Text, F.L_KOD.Text, F.T_ADI.Text})
            ' The listener's first list entry ends with the caller's number.
            Assert.EndsWith("05329876543", CStr(TORREVIA.callid.TEL_YAKALA.ListBox1.Items(0)))
        Finally
            If F IsNot Nothing Then F.Dispose()
            File.Delete(DOSYA)
        End Try
    End Sub

    ' The row of an XGrid whose column Kolon shows Deger.
    Private Shared Function Satir(ByVal G As eyaz.XGrid, ByVal Kolon As String, ByVal Deger As String) As Integer
        ' This is the XGrid counterpart of Satir, returning the first matching row index or -1.
        For I As Integer = 0 To G.RowCount - 1
            If G.X_NULA(I, Kolon) = Deger Then Return I
        Next
        Return -1
    End Function

    <Fact>
    Public Sub Sube_Tanimlari_add_link_a_user_rename_and_delete_a_branch()
        TestDb.Kur()
        ' The user with id 5 is inserted directly so that it can be linked to the new branch.
        eyaz.SQL_KOS("INSERT INTO tbl_user (a_id, a_kod, a_adi) VALUES (5, 'K5', N'Kasiyer')")
        TestDb.Ana().ŞubeTanımlarıToolStripMenuItem.PerformClick()
        Dim F As TORREVIA.Sube = Son(Of TORREVIA.Sube)()
        Try
            F.B_Ekle.PerformClick()
            F.Tmetin1.Metin.Text = "2" : F.Tmetin2.Metin.Text = "Kadıköy" : F.Tmetin3.Metin.Text = "YAZ2.BAT"
            TestDb.Cevapla("Tamam")
            ' This first save inserts the branch and shows "Kayıt Eklendi".
            F.B_Kaydet.PerformClick()
            ' Selecting the user by value 5 and clicking Button1 links the user to the current
            ' branch. ListBox2 then lists it by name.
            F.ListBox1.SelectedValue = 5
            F.Button1.PerformClick()
            Assert.Equal("Kasiyer", F.ListBox2.Text)
            F.Tmetin2.Metin.Text = "Moda"
            TestDb.Cevapla("Tamam")
            F.B_Kaydet.PerformClick()
            Assert.Equal("2/Moda/YAZ2.BAT", TestDb.Deger("SELECT a_kod + '/' + a_adi + '/' + a_yazyol AS D FROM tbl_001_sube WHERE a_id = 2"))
            ' The link row ties user 5 to branch 2.
            Assert.Equal("5", TestDb.Deger("SELECT a_uid AS D FROM tbl_001_men_sube_user WHERE a_sid = 2"))
            F.B_Cik2.PerformClick()
            ' LKAYSAY counts the listed branches: the existing Merkez plus Moda gives 2.
            Assert.Equal("2", F.LKAYSAY.Text)
            F.DGV1.X_Secili_Satir = Satir(F.DGV1, "a_adi", "Moda")
            ' Two answers are set in order: "Evet" for the delete question and "Tamam" for the
            ' result message.
            TestDb.Cevapla("Evet", "Tamam")
            F.B_Sil.PerformClick()
            Assert.Equal("Merkez", TestDb.Deger("SELECT a_adi AS D FROM tbl_001_sube"))
            ' Deleting the branch also removes its user link, so the link table is empty.
            Assert.Equal("0", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_001_men_sube_user"))
            Assert.Equal({"Kayıt Eklendi", "Kayıt Güncellendi", "Moda kaydını silmek istiyor musunuz ? ", "Kayıt Silindi"}, TestDb.Mesajlar.ToArray())
            Assert.Equal(1, F.DGV1.RowCount)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Urun_Iptal_Nedenleri_add_change_and_delete_a_reason()
        TestDb.Kur()
        TestDb.Ana().A01_15.PerformClick()
        Dim F As TORREVIA.Iptal_Neden = Son(Of TORREVIA.Iptal_Neden)()
        Try
            F.B_Ekle.PerformClick()
            F.Tmetin1.Metin.Text = "01" : F.Tmetin2.Metin.Text = "Müşteri vazgeçti"
            TestDb.Cevapla("Tamam")
            ' The first save inserts the reason. The second save, on the same open record, updates
            ' it, so the table holds a single row.
            F.B_Kaydet.PerformClick()
            F.Tmetin2.Metin.Text = "Yanlış ürün"
            TestDb.Cevapla("Tamam")
            F.B_Kaydet.PerformClick()
            Assert.Equal("1/01/Yanlış ürün", TestDb.Deger("SELECT CAST(COUNT(*) AS nvarchar(9)) + '/' + MAX(a_kod) + '/' + MAX(a_adi) AS D FROM tbl_001_men_iptal_neden"))
            F.B_Cik2.PerformClick()
            ' B_Cik2 leaves the edit view, and B_Bul reloads the list, where row 0 is the reason.
            F.B_Bul.PerformClick()
            Assert.Equal("Yanlış ürün", F.DGV1.X_NULA(0, "a_adi"))
            F.DGV1.X_Secili_Satir = 0
            TestDb.Cevapla("Evet", "Tamam")
            F.B_Sil.PerformClick()
            Assert.Equal("0", TestDb.Deger("SELECT COUNT(*) AS D FROM tbl_001_men_iptal_neden"))
            ' The four messages are the add, the update, the delete question and its result.
            Assert.Equal(4, TestDb.Mesajlar.Count)
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SQL_Server_Baglanti_Ayarlari_adds_saves_and_reads_back_a_profile()
        ' Yeni returns a fresh folder. dbcon.ini is read and written in the current directory, so
        ' the test moves there and restores the old directory in Finally.
        Dim KLASOR As String = TestDb.Yeni()
        Dim ESKI As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = KLASOR
        Try
            TestDb.Ana().SQLServerBağlantıAyarlarıToolStripMenuItem.PerformClick()
            Dim F As TORREVIA.A_BAGLANTI = Son(Of TORREVIA.A_BAGLANTI)()
            ' Button3 starts a new profile, whose properties DGV2 lists as a_ozellik and a_deger
            ' pairs.
            F.Button3.PerformClick()
            F.TextBox1.Text = "Şube Sunucusu"
            ' Data Source is set on the cell value directly, while Initial Catalog below goes
            ' through the editor.
            F.DGV2("a_deger", Satir(F.DGV2, "a_ozellik", "Data Source")).Value = KLASOR
            ' A value typed into the cell, as a user does, then Kaydet.
            F.DGV2.CurrentCell = F.DGV2("a_deger", Satir(F.DGV2, "a_ozellik", "Initial Catalog"))
            F.DGV2.BeginEdit(True)
            F.DGV2.EditingControl.Text = "yedek"
            ' Moving focus to Button1 ends the cell edit, so "yedek" is committed before Kaydet
            ' reads the grid.
            F.Button1.Select()
            TestDb.Cevapla("Tamam")
            F.Button1.PerformClick()
            Assert.Equal({"Kayıt Tamamlandı."}, TestDb.Mesajlar.ToArray())
            F.Dispose()
            ' Each profile takes two lines, its name and its connection string, each stored in
            ' Kripto's mode-1 form and read back with mode 0.
            Dim SATIRLAR() As String = File.ReadAllLines("dbcon.ini")
            Assert.Equal(2, SATIRLAR.Length)
            Assert.Equal("Şube Sunucusu", TORREVIA.Genel.Kripto(SATIRLAR(0), 0))
            ' The saved string holds Password=sa, although the form shows the password masked when
            ' it is read back.
            Assert.Contains(";Data Source=" & KLASOR & ";Password=sa;Initial Catalog=yedek;", TORREVIA.Genel.Kripto(SATIRLAR(1), 0))

            TestDb.Ana().SQLServerBağlantıAyarlarıToolStripMenuItem.PerformClick()
            F = Son(Of TORREVIA.A_BAGLANTI)()
            Try
                Assert.Equal(1, F.DGV1.Rows.Count)
                Assert.Equal("Şube Sunucusu", F.DGV1("a_kod", 0).Value)
                TestDb.Hucre_Tikla(F.DGV1, "a_kod", 0)
                Assert.Equal(KLASOR, F.DGV2("a_deger", Satir(F.DGV2, "a_ozellik", "Data Source")).Value)
                Assert.Equal("**********", F.DGV2("a_deger", Satir(F.DGV2, "a_ozellik", "Password")).Value)
            Finally
                F.Dispose()
            End Try

            ' A file of a hundred profiles shows them all, the last as A100.
            File.WriteAllLines("dbcon.ini", Enumerable.Range(1, 100).SelectMany(Function(N) {TORREVIA.Genel.Kripto("Sunucu " & N, 1), TORREVIA.Genel.Kripto("Data Source=.", 1)}))
            TestDb.Ana().SQLServerBağlantıAyarlarıToolStripMenuItem.PerformClick()
            F = Son(Of TORREVIA.A_BAGLANTI)()
            Assert.Equal(100, F.DGV1.Rows.Count)
            ' a_sira is "A" followed by the profile's position, so row 99 is A100.
            Assert.Equal("A100/Sunucu 100", F.DGV1("a_sira", 99).Value & "/" & F.DGV1("a_kod", 99).Value)
            F.Dispose()
        Finally
            Environment.CurrentDirectory = ESKI
        End Try
    End Sub

    <Fact>
    Public Sub Yazilim_Hakkinda_shows_the_version()
        TestDb.Yeni()
        Dim YAZI As String = ""
        TestDb.Diyalog(Of TORREVIA.A_HAK)(Sub() TestDb.Ana().A05_01.PerformClick(),
            Sub(F)
                YAZI = F.Label2.Text
                F.B_Tamam.PerformClick()
            End Sub)
        Dim V As Diagnostics.FileVersionInfo = Diagnostics.FileVersionInfo.GetVersionInfo(GetType(TORREVIA.A_HAK).Assembly.Location)
        ' The label uses the "Sürüm : major. minor. build" form, with a space after each dot and
        ' no revision part.
        Assert.Equal("Sürüm : " & V.FileMajorPart & ". " & V.FileMinorPart & ". " & V.FileBuildPart, YAZI)
    End Sub

    <Fact>
    Public Sub Cikis_Hayir_keeps_the_program_open()
        TestDb.Yeni()
        TestDb.Cevapla("Hayır")
        TestDb.Ana().A05_02.PerformClick()
        ' Bekle lets pending UI work run, so a close that had been queued would have happened by
        ' now.
        TestDb.Bekle()
        Assert.Equal({"Programdan Çıkmak İstiyor musunuz ?"}, TestDb.Mesajlar.ToArray())
        Assert.True(TORREVIA.Genel.F_Ana.Visible)
        ' The Tag "ÇIK" would mark the window as closing; it must not be set after "Hayır".
        Assert.NotEqual("ÇIK", TORREVIA.Genel.F_Ana.Tag)
    End Sub

    ' "Evet" ends the process (End), so the test runs itself again in a child run of the xunit
    ' runner, where it answers "Evet"; the child must die inside the test.
    <Fact>
    Public Sub Cikis_Evet_ends_the_program()
        Dim ISARET As String = Environment.GetEnvironmentVariable("TORREVIA_CIKIS")
        ' A non-empty marker path means this is the child run. It writes "ÖNCE" before the click
        ' and "SONRA" after it. Since End stops the process, "SONRA" must never reach the file.
        If ISARET <> "" Then
            TestDb.Yeni()
            TestDb.Cevapla("Evet")
            File.WriteAllText(ISARET, "ÖNCE")
            TestDb.Ana().A05_02.PerformClick()
            File.WriteAllText(ISARET, "SONRA")
            Return
        End If
        ISARET = Path.Combine(TestDb.Yeni(), "isaret.txt")
        ' Argument 0 is the running test runner's executable, launched through mono with this
        ' assembly. The -method option makes the runner run only this test.
        Dim P As New Diagnostics.ProcessStartInfo("mono", """" & Environment.GetCommandLineArgs()(0) & """ """ & New Uri(GetType(AnaTests).Assembly.CodeBase).LocalPath & """ -method TORREVIA.Tests.AnaTests.Cikis_Evet_ends_the_program") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Environment.CurrentDirectory}
        P.EnvironmentVariables("TORREVIA_CIKIS") = ISARET
        Using C As Diagnostics.Process = Diagnostics.Process.Start(P)
            ' Standard output is read to the end before waiting, so a full output pipe cannot
            ' block the child.
            Dim CIKTI As String = C.StandardOutput.ReadToEnd()
            Assert.True(C.WaitForExit(60000))
            Assert.Equal("ÖNCE", File.ReadAllText(ISARET))
            Assert.Contains("Starting:", CIKTI)
            ' "Starting:" without "Finished:" shows the runner began and was cut off inside the
            ' test.
            Assert.DoesNotContain("Finished:", CIKTI)
        End Using
    End Sub

    <Fact>
    Public Sub Start_with_a_dbcon_profile_readies_the_database_and_stays_up()
        Dim KLASOR As String = TestDb.Yeni()
        ' The profile points Data Source at the test folder, and the program runs with that folder
        ' as its working directory. The database file TORREVIA.sqlite is therefore expected there.
        File.WriteAllLines(Path.Combine(KLASOR, "dbcon.ini"), {TORREVIA.Genel.Kripto("Yerel", 1), TORREVIA.Genel.Kripto("Provider=""SQLOLEDB.1"";Data Source=" & KLASOR & ";Initial Catalog=TORREVIA;User ID=sa", 1)})
        Dim P As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(Path.GetDirectoryName(New Uri(GetType(AnaTests).Assembly.CodeBase).LocalPath), "TORREVIA.exe") & """") With {
            .UseShellExecute = False, .WorkingDirectory = KLASOR}
        Dim KATALOG As New FileInfo(Path.Combine(KLASOR, "TORREVIA.sqlite"))
        Using C As Diagnostics.Process = Diagnostics.Process.Start(P)
            Try
                ' The start writes the database before the main window shows, and nothing after.
                Dim DURUM As String = "", SON As Date = Now
                ' The loop polls every 250 ms for up to 240 rounds, about 60 s. DURUM joins length
                ' and write time, and SON records when it last changed. The loop stops once the
                ' file exists and has been unchanged for 3 s.
                For I As Integer = 1 To 240
                    Threading.Thread.Sleep(250)
                    KATALOG.Refresh()
                    If KATALOG.Exists AndAlso KATALOG.Length > 0 AndAlso KATALOG.Length & KATALOG.LastWriteTimeUtc.Ticks <> DURUM Then DURUM = KATALOG.Length & KATALOG.LastWriteTimeUtc.Ticks : SON = Now
                    If DURUM <> "" AndAlso Now > SON.AddSeconds(3) Then Exit For
                Next
                ' The program must still be running after its database settles. Kill in Finally
                ' ends it even if an assertion fails.
                Assert.False(C.HasExited)
            Finally
                C.Kill()
                C.WaitForExit()
            End Try
        End Using
        ' These checks run after the process is killed, on the database it left: company 1, branch
        ' Merkez and the a_master_id column. WHERE 1 = 0 returns the columns without rows.
        Assert.Equal("1/Firma 1", TestDb.Deger("SELECT CAST(a_id AS nvarchar(9)) + '/' + a_adi AS D FROM tbl_firma"))
        Assert.Equal("Merkez", TestDb.Deger("SELECT a_adi AS D FROM tbl_001_sube"))
        Assert.Equal(1, eyaz.SQL_TABLO("SELECT a_master_id FROM tbl_001_men_adisyon WHERE 1 = 0", "T", False, False, False).Columns.Count)
    End Sub

    <Fact>
    Public Sub Start_without_a_profile_opens_A_BAGLANTI_and_stops_when_none_is_made()
        Dim KLASOR As String = TestDb.Yeni()
        ' B_SQL is emptied so that startup has no connection string to use.
        eyaz.B_SQL = ""
        Dim ESKI As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = KLASOR
        Try
            Dim UYGULAMA As New TORREVIA.My.MyApplication()
            ' An empty argument list is passed to the startup handler, which reflection invokes
            ' because it is not public.
            Dim E As New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New String() {}))
            Dim PROFIL As Integer = -1
            ' Two "Tamam" answers are set, one for each of the two messages asserted at the end.
            TestDb.Cevapla("Tamam")
            TestDb.Diyalog(Of TORREVIA.A_BAGLANTI)(Sub() GetType(TORREVIA.My.MyApplication).GetMethod("MyApplication_Startup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(UYGULAMA, {UYGULAMA, E}),
                Sub(F)
                    PROFIL = F.DGV1.Rows.Count
                    ' A name typed and saved with no profile in the list is refused.
                    F.TextBox1.Text = "Şube Sunucusu"
                    TestDb.Cevapla("Tamam")
                    F.Button1.PerformClick()
                    ' Button2 closes the form without a saved profile, after which startup sets
                    ' E.Cancel.
                    F.Button2.PerformClick()
                End Sub)
            Assert.Equal(0, PROFIL)
            Assert.True(E.Cancel)
            ' The refused save must not write dbcon.ini.
            Assert.False(File.Exists("dbcon.ini"))
            Assert.Equal({"Kaydedilecek bağlantı seçilmemiş.", "SQL Server bağlantısı kurulamadı."}, TestDb.Mesajlar.ToArray())
        Finally
            Environment.CurrentDirectory = ESKI
        End Try
    End Sub

End Class
