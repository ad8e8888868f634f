''' <summary>
''' The parts that no screen of the program opens (examples/ shows them): each opened with the
''' inputs its callers give, as the example opens it, on a new database.
''' </summary>
Public Class ParcaTests
    Inherits FormTestleri

    ' The user and company some of these set are put back for the other tests.
    Private ReadOnly KOD As String = eyaz.KUL.KOD, FIRMA As String = eyaz.KUL.FIRMA
    ''' <summary>
    ''' Puts back the user code and company captured when this test object was made, since some
    ''' tests change them, and then runs the base cleanup.
    ''' </summary>
    Public Overrides Sub Dispose()
        eyaz.KUL.KOD = KOD : eyaz.KUL.FIRMA = FIRMA
        MyBase.Dispose()
    End Sub

    Private Shared Sub Ekle(ByVal Sql As String, ByVal ParamArray Satirlar()() As Object)
        For Each S() As Object In Satirlar
            Assert.True(eyaz.SQL_KOS(Sql, False, S), Sql)
        Next
    End Sub

    ''' <summary>Products U1 Çay, U2 Su, U3 Çorba, their groups and customer C1.</summary>
    Private Shared Sub Urunler()
        Dim F As String = eyaz.KUL.tfrm
        Ekle("INSERT INTO " & F & "stoktur (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", {1, "G1", "İçecekler"}, {2, "G2", "Yemekler"})
        Ekle("INSERT INTO " & F & "stoktur1 (a_gid, a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2, @p3)", {1, 1, "G11", "Sıcak"}, {1, 2, "G12", "Soğuk"}, {2, 3, "G21", "Çorbalar"})
        ' Only Çay has a_fcarp 18 and a_ofiyat1 12; the price list test reads its prices.
        Ekle("INSERT INTO " & F & "stok (a_id, a_kod, a_adi, a_grup1, a_grup2, a_sfiyat, a_afiyat, a_fcarp, a_ofiyat1) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
             {1, "U1", "Çay", "İçecekler", "Sıcak", 10, 4, 18, 12}, {2, "U2", "Su", "İçecekler", "Soğuk", 5, 2, 0, 0}, {3, "U3", "Çorba", "Yemekler", "Çorbalar", 40, 15, 0, 0})
        Ekle("INSERT INTO " & F & "cari (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", {1, "C1", "Ayşe Yılmaz"})
    End Sub

    ''' <summary>A form holding control C, shown.</summary>
    Private Shared Function Barindir(ByVal C As Control) As Form
        ' The form takes the control's size as its client area, so the whole control is laid out
        ' and shown.
        Dim F As New Form With {.ClientSize = C.Size}
        F.Controls.Add(C)
        F.Show()
        Return F
    End Function

    ''' <summary>A click on a control that has no PerformClick (a picture used as a button).</summary>
    Private Shared Sub Tikla(ByVal C As Control)
        ' Calls the protected OnClick by reflection, which raises Click as a real click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {EventArgs.Empty})
    End Sub

    ''' <summary>The codes in a grid's column, top to bottom.</summary>
    Private Shared Function Kodlar(ByVal G As DataGridView) As String
        Dim S As New List(Of String)
        For Each R As DataGridViewRow In G.Rows
            ' The grid needs an a_kod column; a null cell gives Nothing, which is joined as an
            ' empty item.
            S.Add(CStr(R.Cells("a_kod").Value))
        Next
        Return String.Join(",", S.ToArray())
    End Function

    ''' <summary>The texts of a combo's items.</summary>
    Private Shared Function Ogeler(ByVal C As ComboBox) As String()
        Dim S As New List(Of String)
        For Each O As Object In C.Items
            ' GetItemText gives the display text of bound items rather than the objects
            ' themselves.
            S.Add(C.GetItemText(O))
        Next
        Return S.ToArray()
    End Function

    <Fact>
    Public Sub Stock_list_search_headings_are_loaded_then_it_finds_by_name_and_writes_the_pick_into_the_callers_box()
        TestDb.Kur() : Urunler()
        Dim CAGIRAN As New Form, KUTU As New TextBox
        CAGIRAN.Controls.Add(KUTU) : CAGIRAN.Show()
        ' "Filtre (F)" → "Standart Ayarları Yükle": the 15 search headings. Loaded again with
        ' "Yenileri" after one is deleted, only that one comes back.
        Dim F As New STOK_Y_0 With {.CAGIRAN = CAGIRAN, .METINKUTU = KUTU}
        F.Show()
        TestDb.Diyalog(Of A_STOK_BUL)(Sub() F.Button3.PerformClick(),
            Sub(A)
                ' Each load of the standard headings is answered Tamam; the Barkod heading is
                ' deleted between the two loads.
                TestDb.Cevapla("Tamam") : A.Button1.PerformClick()
                eyaz.SQL_KOS("DELETE FROM tbl_arasira WHERE a_baslik = 'Barkod'", False)
                TestDb.Cevapla("Tamam") : A.Button1.PerformClick()
                A.Button2.PerformClick()
            End Sub)
        F.Dispose()
        ' There are 15 headings in all and Barkod appears exactly once: the second load added the
        ' missing heading without doubling the others.
        Assert.Equal("15", eyaz.NULA(eyaz.SQL_TABLO("SELECT COUNT(*) AS D FROM tbl_arasira WHERE a_modul = 'STOK'"), 0, "D"))
        Assert.Equal("1", eyaz.NULA(eyaz.SQL_TABLO("SELECT COUNT(*) AS D FROM tbl_arasira WHERE a_baslik = 'Barkod'"), 0, "D"))

        ' F3 with Shift: names starting with "Ç"; the second row is picked.
        F = New STOK_Y_0 With {.CAGIRAN = CAGIRAN, .METINKUTU = KUTU, .ARA_TUR = "F3, SHİFT", .ARA_DEG = "Ç"}
        F.Show()
        ' Only names starting with Ç match: Çay and Çorba, not Su.
        Assert.Equal("U1,U3", Kodlar(F.DGV1))
        F.DGV1.CurrentCell = F.DGV1("a_kod", 1)
        ' XSEC is a picture used as a button, so Tikla clicks it; the pick goes into the caller's
        ' box, and KOD, ADI and ID hold that row.
        Tikla(F.XSEC)
        Assert.Equal("U3", KUTU.Text)
        Assert.Equal({"U3", "Çorba", "3"}, {F.KOD, F.ADI, F.ID})
        F.Dispose() : CAGIRAN.Dispose()
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Stock_list_group_tree_lists_a_groups_products()
        TestDb.Kur() : Urunler()
        Dim F As New STOK_Y_0
        F.Show()
        F.Button1.PerformClick()
        ' Nodes are keyed by id: 0 is the root, 1 the first group, and 1.2 its subgroup with id 2.
        Dim ANA As TreeNode = F.TV1.Nodes("0")
        Assert.Equal("İçecekler", ANA.Nodes("1").Text)
        Assert.Equal("Soğuk", ANA.Nodes("1").Nodes("1.2").Text)
        ' Selecting the group lists both its products; selecting the Soğuk subgroup narrows the
        ' list to Su.
        F.TV1.SelectedNode = ANA.Nodes("1")
        Assert.Equal("U1,U2", Kodlar(F.DGV1))
        F.TV1.SelectedNode = ANA.Nodes("1").Nodes("1.2")
        Assert.Equal("U2", Kodlar(F.DGV1))
        F.Dispose()
    End Sub

    <Fact>
    Public Sub Stock_list_column_layout_is_saved_restored_on_opening_and_reset()
        TestDb.Kur() : Urunler()
        Dim F As New STOK_Y_0
        F.Show()
        F.DGV1.Columns("a_adi").Width = 333
        ' Button2 saves the column layout, and its message is answered Tamam.
        TestDb.Cevapla("Tamam") : F.Button2.PerformClick()
        F.Dispose()
        ' The new list reopens with the saved width of 333 and a search that matches all three
        ' codes.
        F = New STOK_Y_0 With {.ARA_TUR = "F3, CONTROL", .ARA_DEG = "U"}
        F.Show()
        Assert.Equal(333, F.DGV1.Columns("a_adi").Width)
        Assert.Equal("U1,U2,U3", Kodlar(F.DGV1))
        TestDb.Cevapla("Evet")
        ' Double-clicking Label1 and answering Evet resets the layout, which deletes the saved
        ' column rows.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Label1, {EventArgs.Empty})
        Assert.Equal(0, eyaz.SQL_TABLO("SELECT a_colname FROM tbl_DGV_COL_SET").Rows.Count)
        F.Dispose()
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Search_headings_saved_in_their_edited_order()
        TestDb.Kur()
        Dim F As New STOK_Y_0
        F.Show()
        TestDb.Diyalog(Of A_STOK_BUL)(Sub() F.Button3.PerformClick(),
            Sub(A)
                TestDb.Cevapla("Tamam", "Tamam") : A.Button1.PerformClick()
                Dim T As DataTable = A.DG2.DataSource
                ' Swapping a_sira 1 and 3 moves the third heading to the front, and Button3 saves
                ' the edited order.
                T.Rows(0)("a_sira") = 3 : T.Rows(2)("a_sira") = 1
                A.Button3.PerformClick()
                A.Button2.PerformClick()
            End Sub)
        F.Dispose()
        Dim T2 As DataTable = eyaz.SQL_TABLO("SELECT a_baslik FROM tbl_arasira WHERE a_modul = 'STOK' ORDER BY a_sira")
        ' Ordered by a_sira, the saved headings begin Yazar, Kodu, Adı, and all 15 remain.
        Assert.Equal({"Yazar", "Kodu", "Adı"}, {eyaz.NULA(T2, 0, "a_baslik"), eyaz.NULA(T2, 1, "a_baslik"), eyaz.NULA(T2, 2, "a_baslik")})
        Assert.Equal(15, T2.Rows.Count)
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Stock_prices_are_listed_for_a_product_and_customer_and_the_chosen_one_comes_back()
        TestDb.Kur() : Urunler()
        Dim F As New STOKFIYAT
        F.S_KODU.Text = "U1" : F.C_KODU.Text = "C1"
        ' DOLDUR runs on Load, after the product and customer codes are set, so the list is filled
        ' when the dialog shows.
        AddHandler F.Load, Sub() F.DOLDUR()
        Dim SATIRLAR As New List(Of String)
        TestDb.Diyalog(Of STOKFIYAT)(Sub() F.ShowDialog(),
            Sub(S)
                For Each O As Object In S.ListBox1.Items
                    SATIRLAR.Add(O)
                Next
                ' Item 16 is the first special price; choosing it copies its name and price back
                ' onto the form.
                S.ListBox1.SelectedIndex = 16
                S.Button1.PerformClick()
            End Sub)
        Assert.Equal(26, SATIRLAR.Count)
        ' Each item is the name padded to 30, a space, then the price right-aligned in 15 with
        ' four decimals, so Çay's sale price 10 reads 10.0000.
        Assert.Equal(eyaz.Yasla("0 Kart Satış fiyatı", 30, "SOL") & " " & eyaz.Yasla("10.0000", 15, "SAG"), SATIRLAR(0))
        Assert.EndsWith(" 11.8000", SATIRLAR(8))
        Assert.Equal("16 Özel Fiyat 1", Trim(F.FIYAT_ADI.Text))
        ' 12.0000 is the a_ofiyat1 of 12 given to U1.
        Assert.Equal("12.0000", F.FIYAT.Text)
        F.Dispose()
    End Sub

    <Fact>
    Public Sub Product_picker_finds_by_name_in_a_group_and_gives_back_the_chosen_product()
        TestDb.Kur() : Urunler()
        Dim SATIR As Integer = -1
        TestDb.Diyalog(Of urunler)(Sub() Genel.F_URUNLER.ShowDialog(),
            Sub(U)
                U.ComboBox2.SelectedItem = "İçecekler"
                ' In the İçecekler group, S matches only Su, so one row remains; a double-click on
                ' cell 2 of row 0 in the inner grid picks it.
                U.TextBox1.Text = "S"
                SATIR = U.DGV1.Rows.Count
                GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(U.DGV1.Izgara, {New DataGridViewCellEventArgs(2, 0)})
            End Sub)
        Assert.Equal(1, SATIR)
        ' The picked product's name lands in Label1 and its id, 2, in the Tag.
        Assert.Equal("Su", Genel.F_URUNLER.Label1.Text)
        Assert.Equal("2", CStr(Genel.F_URUNLER.Label1.Tag))
    End Sub

    <Fact>
    Public Sub Record_info_shows_who_made_and_last_changed_a_table_card()
        TestDb.Kur()
        Ekle("INSERT INTO tbl_user (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", {1, "AK", "Ali Kaya"}, {2, "VD", "Veli Demir"})
        Ekle("INSERT INTO " & eyaz.KUL.tfrm & "men_masa (a_id, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
             {1, "Masa 1", 1, #3/1/2024#, #3/1/2024 9:15:00 AM#, 2, #3/2/2024#, #3/2/2024 6:40:00 PM#})
        ' INFO_GORSER opens A_INFO for row 1 of the table; the creator and the last editor are
        ' looked up in tbl_user by the ids 1 and 2 stored on that row.
        TestDb.Diyalog(Of A_INFO)(Sub() Genel.INFO_GORSER(eyaz.KUL.tfrm & "men_masa", "K", 0, 1),
            Sub(A)
                Assert.Equal({"AK", "Ali Kaya", "01.03.2024", "09:15:00"}, {A.CKOD.Text, A.CAD.Text, A.CTAR.Text, Trim(A.CSAAT.Text)})
                ' Dates show as dotted day.month.year and the evening time in 24-hour form.
                Assert.Equal({"VD", "Veli Demir", "02.03.2024", "18:40:00"}, {A.MKOD.Text, A.MAD.Text, A.MTAR.Text, Trim(A.MSAAT.Text)})
                A.Button2.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub Graphic_document_output_starts_the_document_program_with_the_chosen_design()
        TestDb.Kur()
        ' KUL.KOD and KUL.FIRMA are set to 1 here; Dispose restores them.
        eyaz.KUL.KOD = "1" : eyaz.KUL.FIRMA = "1"
        ' Only design 4 has type 10, the TUR given to the form, so the list holds one design.
        Ekle("INSERT INTO TBL_TASARIM (a_id, a_adi, a_turid1, a_turid2) VALUES (@p0, @p1, @p2, @p3)", {4, "Satış Faturası", "10", "T-SET"}, {5, "İrsaliye", "20", "T-SET"})
        Dim ESKI As String = CurDir()
        Dim BIN As String = AppDomain.CurrentDomain.BaseDirectory
        Dim KAYIT As String = Path.Combine(BIN, "DIZAYN.log")
        File.Delete(KAYIT)
        ' The working folder becomes the output folder, so ccon.ini is written beside the test
        ' assembly; the Finally block restores the folder and deletes both files.
        Directory.SetCurrentDirectory(BIN)
        Try
            Dim F As New A_GRPYAZDIR With {.TUR = "10", .IDD = "7"}
            Dim TASARIMLAR As Integer = 0
            TestDb.Diyalog(Of A_GRPYAZDIR)(Sub() F.ShowDialog(),
                Sub(A)
                    TASARIMLAR = A.ListBox1.Items.Count
                    A.ListBox1.SelectedIndex = 0
                    A.Button21.PerformClick()
                End Sub)
            Assert.Equal(1, TASARIMLAR)
            Dim SON As Date = Now.AddSeconds(10)
            ' The started program runs apart from the test, so the log is polled every 100 ms for
            ' up to 10 seconds.
            While Not File.Exists(KAYIT) AndAlso Now < SON
                TestDb.Bekle(100)
            End While
            Dim YAZI As String = File.ReadAllText(KAYIT)
            ' The log line carries user 1, company 1, both table prefixes, design 4, type 10,
            ' record 7 and the design's T-SET.
            Assert.Contains(" 1 1 tbl_001_ tbl_001_01_ 4 10 7 T-SET" & vbCrLf, YAZI)
            ' ccon.ini holds the connection text B_SQL in quotes.
            Assert.Contains("ccon.ini: """ & eyaz.B_SQL & """", YAZI)
        Finally
            Directory.SetCurrentDirectory(ESKI)
            File.Delete(Path.Combine(BIN, "ccon.ini")) : File.Delete(KAYIT)
        End Try
    End Sub

    <Fact>
    Public Sub Report_picker_shows_a_report_of_the_class_for_the_record()
        ' Kur returns the folder the report path is set to, with a trailing backslash added.
        eyaz.SQL_KOS("UPDATE men_raserver SET a_rapyol = @p0", False, New Object() {TestDb.Kur() & "\"})
        Urunler()
        ' A report of class "Genel" defined on the report screens: its type and subtype, its SQL
        ' and its criterion 1, the record id.
        Genel.F_Ana.Show() : Genel.F_Ana.A03.PerformClick()
        Dim R As Fr_Rapor = TestDb.Acik(Of Fr_Rapor)()
        R.Button1.PerformClick()
        Dim T1 As Fr_tur = TestDb.Acik(Of Fr_tur)()
        T1.B_Ekle.PerformClick() : T1.Tmetin2.Metin.Text = "Stok"
        TestDb.Cevapla("Tamam") : T1.B_Kaydet.PerformClick() : T1.Dispose()
        R.Button2.PerformClick()
        Dim T2 As Fr_Tur2 = TestDb.Acik(Of Fr_Tur2)()
        T2.B_Ekle.PerformClick() : T2.Tmetin2.Metin.Text = "Kart"
        TestDb.Cevapla("Tamam") : T2.B_Kaydet.PerformClick() : T2.Dispose()
        R.Dispose()
        Genel.F_Ana.A03.PerformClick()
        R = TestDb.Acik(Of Fr_Rapor)()
        R.B_Ekle.PerformClick()
        ' @tfrm@ and @1@ in the SQL are filled at print time; the preview shows they became the
        ' company prefix and record id 2.
        R.Tmetin1.Metin.Text = "Stok Kartı" : R.Tmetin2.Metin.Text = "stok.frx" : R.TextBox2.Text = "SELECT a_kod, a_adi FROM @tfrm@stok WHERE a_id = @1@"
        TestDb.Cevapla("Tamam") : R.B_Kaydet.PerformClick()
        TestDb.Diyalog(Of Fr_Kriter)(Sub() R.Button3.PerformClick(),
            Sub(K)
                Dim T As DataTable = K.DGV1.DataSource
                Dim S As DataRow = T.NewRow()
                S("a_sira") = 1 : S("a_adi") = "Stok Id" : S("a_tur") = "Sayı" : S("a_kos") = "Ayni" : S("a_deg1") = "" : S("a_deg2") = ""
                ' The criterion row is added through the grid's DataTable and saved with B_Kaydet.
                T.Rows.Add(S)
                TestDb.Cevapla("Tamam") : K.B_Kaydet.PerformClick()
                K.B_Cik.PerformClick()
            End Sub)
        R.Dispose()

        ' Stock card 2 printed on it.
        Dim F As New Fr_rapor_Sec With {.X_SINIF = 1, .X_Id = 2}
        ' With class 1 and record 2, exactly one report is listed, and Button23 prints it for
        ' stock 2 and closes the picker.
        F.Show()
        Assert.Equal(1, F.DGV1.Rows.Count)
        F.Button23.PerformClick()
        Assert.True(F.IsDisposed)
        Dim G As FR_Goster = TestDb.Acik(Of FR_Goster)()
        ' The preview text lists the selected columns and the single row for id 2, U2 | Su;
        ' carriage returns are removed before comparing.
        Assert.Contains("a_kod | a_adi" & vbLf & "U2 | Su" & vbLf & vbLf, G.PreviewControl1.Controls(0).Text.Replace(vbCr, ""))
        G.Dispose()
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Report_designer_window_opens_and_closes()
        Dim F As New FR_Tasarla
        ' Pressing Button3 must close the designer window.
        TestDb.Diyalog(Of FR_Tasarla)(Sub() F.ShowDialog(), Sub(D) D.Button3.PerformClick())
        Assert.True(F.IsDisposed)
    End Sub

    <Fact>
    Public Sub Areas_of_a_branch_show_their_tables_counts_and_a_chosen_area_is_raised()
        TestDb.Kur()
        ' Teras belongs to branch 2, so branch 1 shows two areas and the third button stays empty.
        Ekle("INSERT INTO " & eyaz.KUL.tfrm & "men_masayer (a_id, a_adi, a_sira, a_sube) VALUES (@p0, @p1, @p2, @p3)", {1, "Salon", 1, 1}, {2, "Bahçe", 2, 1}, {3, "Teras", 1, 2})
        Ekle("INSERT INTO " & eyaz.KUL.tfrm & "men_masa (a_id, a_adi, a_yerid, a_durum, a_sube) VALUES (@p0, @p1, @p2, @p3, @p4)",
             {1, "M1", 1, "BOŞ", 1}, {2, "M2", 1, "DOLU", 1}, {3, "M3", 1, "DOLU", 1}, {4, "B1", 2, "BOŞ", 1})
        Dim M As New ButMekan
        Dim H As Form = Barindir(M)
        Dim SECILEN As String = ""
        AddHandler M.X_Eyaz_Sec, Sub(Tur As String, Id As Long, Ad As String) SECILEN = Tur & Id & Ad
        ' Loading branch 1 raises its first area at once, as S followed by its id and name.
        M.Yukle0(1)
        Assert.Equal("S1Salon", SECILEN)
        Assert.Equal({"Salon", "Bahçe", ""}, {M.ME1.Text, M.ME2.Text, M.ME3.Text})
        ' Each label counts D and B tables: Salon has 2 DOLU and 1 BOŞ, while Bahçe has 0 and 1.
        Assert.Equal({"D:2--B:1", "D:0--B:1"}, {M.Label1.Text, M.Label2.Text})
        M.ME2.PerformClick()
        Assert.Equal("S2Bahçe", SECILEN)
        ' The chosen area is raised and turned red.
        Assert.Equal(Color.Red, M.ME2.BackColor)
        H.Dispose()
    End Sub

    <Fact>
    Public Sub Tables_of_a_branch_show_their_state_and_a_chosen_table_is_raised()
        TestDb.Kur()
        Ekle("INSERT INTO " & eyaz.KUL.tfrm & "men_masa (a_id, a_kod, a_adi, a_durum, a_sira, a_sube) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
             {1, "1", "Masa 1", "BOŞ", 1, 1}, {2, "2", "Masa 2", "DOLU", 2, 1}, {3, "3", "Teras 1", "BOŞ", 1, 2}, {4, "4", "Teras 2", "REZERVE", 2, 2})
        Dim M As New ButMasa
        Dim H As Form = Barindir(M)
        Dim SECILEN As String = "", CIK As String = ""
        AddHandler M.X_Eyaz_Sec, Sub(Tur As String, Id As Long, Ad As String) SECILEN = Tur & Id & Ad
        AddHandler M.X_Eyaz_Kirmizi_Cik, Sub(Tur As String) CIK = Tur
        ' Branch 1 has two tables, so the third button is hidden.
        M.Yukle_0Sifir(1)
        Assert.Equal({"Masa 1", "Masa 2"}, {M.Xp_buton1.Button1.Text, M.Xp_buton2.Button1.Text})
        Assert.Equal({True, True, False}, {M.Xp_buton1.Visible, M.Xp_buton2.Visible, M.Xp_buton3.Visible})
        ' The state letter comes from the table: D for DOLU, B for BOŞ.
        M.Xp_buton2.Button1.PerformClick()
        Assert.Equal("D2Masa 2", SECILEN)
        M.Xp_buton1.Button1.PerformClick()
        Assert.Equal("B1Masa 1", SECILEN)
        ' The code box: "2" and Enter.
        Tikla(M.Klavye)
        Assert.True(M.GroupBox1.Visible)
        M.TextBox1.Text = "2"
        ' Chr(13) is Enter, sent through the protected OnKeyPress, which is called by reflection.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(M.TextBox1, {New KeyPressEventArgs(Chr(13))})
        Assert.Equal("D2Masa 2", SECILEN)
        ' A reserved table, on the button an occupied one had, is chosen as free.
        M.Yukle_0Sifir(2)
        M.Xp_buton2.Button1.PerformClick()
        Assert.Equal("B4Teras 2", SECILEN)
        ' Kapat raises X_Eyaz_Kirmizi_Cik with S.
        Tikla(M.Kapat)
        Assert.Equal("S", CIK)
        H.Dispose()
    End Sub

    <Fact>
    Public Sub Stock_group_filter_fills_each_level_from_the_chosen_group()
        TestDb.Kur() : Urunler()
        ' Third-level groups under group 1: Çaylar under Sıcak and Sular under Soğuk.
        Ekle("INSERT INTO " & eyaz.KUL.tfrm & "stoktur2 (a_gid, a_gid1, a_id, a_adi) VALUES (@p0, @p1, @p2, @p3)", {1, 1, 1, "Çaylar"}, {1, 2, 2, "Sular"})
        Dim G As New SGruplar With {.Birlikte = False}
        Dim H As Form = Barindir(G)
        G.Calistir()
        ' G1 holds the two top groups and one more item.
        Assert.Equal(3, G.G1.Items.Count)
        ' Choosing group 1 fills G2 with Tümü and its two subgroups; index 2 is Soğuk, which fills
        ' G3 with Tümü and Sular.
        G.G1.SelectedValue = 1
        Assert.Equal({"Tümü", "Sıcak", "Soğuk"}, Ogeler(G.G2))
        G.G2.SelectedIndex = 2
        Assert.Equal({"Tümü", "Sular"}, Ogeler(G.G3))
        H.Dispose()
    End Sub

    <Fact>
    Public Sub Cash_box_pager_shows_twenty_a_page_and_raises_the_chosen_one()
        TestDb.Kur()
        ' 21 boxes, one more than a page holds.
        For I As Integer = 1 To 21
            Ekle("INSERT INTO " & eyaz.KUL.tfrm & "kasa (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", {I, "K" & I, "Kasa " & I})
        Next
        Dim K As New ButKart
        Dim H As Form = Barindir(K)
        Dim SECILEN As String = ""
        AddHandler K.X_Eyaz_Sec, Sub(Tur As String, Id As Long, Ad As String) SECILEN = Tur & Id & Ad
        ' DTX is given the boxes before Yukle_0Sifir lays them out.
        K.DTX = eyaz.SQL_TABLO("Select a_id, a_kod, a_adi From " & eyaz.KUL.tfrm & "kasa", "t", False, False, False)
        K.Yukle_0Sifir()
        ' Page 1 shows boxes 1 to 20 on Button1 to Button20, and Saga appears for the next page.
        Assert.Equal({"Kasa 1", "Kasa 20"}, {K.Button1.Text, K.Button20.Text})
        Assert.True(K.Saga.Visible)
        Tikla(K.Saga)
        ' Page 2 holds only box 21: it takes Button1, and Button2 is hidden.
        Assert.Equal({"Kasa 21", "False"}, {K.Button1.Text, CStr(K.Button2.Visible)})
        K.Button1.PerformClick()
        Assert.Equal("S21Kasa 21", SECILEN)
        H.Dispose()
    End Sub

End Class
