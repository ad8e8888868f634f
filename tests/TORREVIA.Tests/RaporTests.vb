''' <summary>
''' The report module as ANA's "Raporlar" runs it: report types and subtypes, report definitions
''' with their SQL and criteria, showing them on the FastReport stand-in and saving their layout;
''' then the rules that fill a report's SQL (Kosul_Uret, SQL_Donusum).
''' </summary>
Public Class RaporTests
    Implements IDisposable

    ' The working folder the test started in, which Hazirla changes.
    Private ReadOnly ESKI As String = Environment.CurrentDirectory
    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so the working folder
    ''' captured at construction is put back before the next test runs.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = ESKI
    End Sub

    ''' <summary>ANA shown and its "Raporlar" opened (report screens a failed test left open are closed first).</summary>
    Private Shared Function Raporlar() As Fr_Rapor
        ' The main form is shown first because A03.PerformClick only raises Click when the button
        ' can be selected, which needs its form to be visible.
        Genel.F_Ana.Show()
        ' Leftover report screens are closed so that TestDb.Acik finds the screen this call opens,
        ' not one left behind by an earlier test.
        For Each F As Form In Genel.F_Ana.MdiChildren
            If TypeOf F Is Fr_Rapor OrElse TypeOf F Is Fr_tur OrElse TypeOf F Is Fr_Tur2 OrElse TypeOf F Is FR_Goster Then F.Dispose()
        Next
        Genel.F_Ana.A03.PerformClick()
        ' Acik gives the open screen of the type, or Nothing when none is open, as the
        ' unsaved-report test relies on.
        Return TestDb.Acik(Of Fr_Rapor)()
    End Function

    ''' <summary>
    ''' A fresh database made, as the first start makes it, in the working folder (the test's own),
    ''' with the report type "Satış" and its subtype "Günlük" added on their screens; Raporlar is
    ''' opened again after, as its lists are filled on opening.
    ''' </summary>
    Private Shared Function Hazirla() As Fr_Rapor
        ' The new database is created in the folder TestDb.Yeni returns, so it must become the
        ' working folder before Db_olustur runs. Dispose restores the old folder.
        Environment.CurrentDirectory = TestDb.Yeni()
        dbmodul.Db_olustur() : dbmodul.Db_Guncelle()
        Dim R As Fr_Rapor = Raporlar()
        ' Cevapla queues the answer before the click, because the message box it answers appears
        ' while B_Kaydet's click is running.
        R.Button1.PerformClick()
        Dim T As Fr_tur = TestDb.Acik(Of Fr_tur)()
        T.B_Ekle.PerformClick() : T.Tmetin2.Metin.Text = "Satış"
        TestDb.Cevapla("Tamam") : T.B_Kaydet.PerformClick()
        ' The screen is disposed so that a later Acik(Of Fr_tur) does not find it.
        T.Dispose()
        ' Satış is the only type at this point, so the new subtype is filed under it. The LEFT
        ' JOIN in the first test checks this link.
        R.Button2.PerformClick()
        Dim T2 As Fr_Tur2 = TestDb.Acik(Of Fr_Tur2)()
        T2.B_Ekle.PerformClick() : T2.Tmetin2.Metin.Text = "Günlük"
        TestDb.Cevapla("Tamam") : T2.B_Kaydet.PerformClick()
        T2.Dispose()
        R.Dispose()
        Return Raporlar()
    End Function

    ''' <summary>Adds a report with the given name and SQL texts on Raporlar's record tab; gives its id.</summary>
    Private Shared Function Ekle(ByVal R As Fr_Rapor, ByVal Ad As String, ByVal ParamArray Sql() As String) As Long
        R.B_Ekle.PerformClick()
        ' The file name is the report name plus ".frx", and it is stored as a_fadi.
        R.Tmetin1.Metin.Text = Ad : R.Tmetin2.Metin.Text = Ad & ".frx"
        ' Each text goes into the box of the same position, and is saved as a_sql, a_sql1 and so
        ' on. Sql can hold at most six texts, because a seventh would index past KUTU.
        Dim KUTU() As TextBox = {R.TextBox2, R.TextBox3, R.TextBox4, R.TextBox5, R.TextBox6, R.TextBox7}
        For I As Integer = 0 To Sql.Length - 1
            KUTU(I).Text = Sql(I)
        Next
        TestDb.Cevapla("Tamam") : R.B_Kaydet.PerformClick()
        ' After a successful save the record label turns to "ESKİ KAYIT" and carries the new id in
        ' its Tag. A failed save would leave both unchanged.
        Assert.Equal("ESKİ KAYIT", R.L_KKON.Text)
        Return CLng(R.L_KKON.Tag)
    End Function

    ''' <summary>Focuses the row of Raporlar's list that holds the report named Ad.</summary>
    Private Shared Sub Sec(ByVal R As Fr_Rapor, ByVal Ad As String)
        ' The loop does not stop at a match, so if two rows share the name, the last one stays
        ' focused. B_Duzelt, B_Sec, Button5 and B_Sil act on the focused row.
        For Each S As DataGridViewRow In R.DGV1.Rows
            If S.Cells("a_adi").Value.ToString() = Ad Then R.DGV1.CurrentCell = S.Cells("a_adi")
        Next
    End Sub

    ''' <summary>Types a value into a cell of a grid, as a user does.</summary>
    Private Shared Sub Yaz(ByVal G As DataGridView, ByVal Satir As Integer, ByVal Alan As String, ByVal Deger As String)
        ' The text goes through the grid's editing control and EndEdit commits it. The screen
        ' therefore sees the value the way a typed value arrives, rather than as a Value set
        ' directly.
        G.CurrentCell = G(Alan, Satir)
        G.BeginEdit(True)
        G.EditingControl.Text = Deger
        G.EndEdit()
    End Sub

    ''' <summary>
    ''' Defines the report's criteria on Fr_Kriter, opened by the record tab's "Filtre": each one
    ''' added with "Ekle" (numbered 1, 2 ...) and typed in as {caption, type, condition, value 1, value 2}.
    ''' </summary>
    Private Shared Sub Kriterler(ByVal R As Fr_Rapor, ByVal ParamArray K()() As String)
        ' The handler is registered before Button3 is clicked, because it has to act on the
        ' criteria screen that the click opens.
        TestDb.Acilinca(Of Fr_Kriter)(
            Sub(F)
                ' Each criterion array must hold these five fields in this order. A shorter array
                ' fails at D(I).
                Dim ALAN() As String = {"a_adi", "a_tur", "a_kos", "a_deg1", "a_deg2"}
                For Each D() As String In K
                    F.B_Ekle.PerformClick()
                    ' After Ekle the current cell sits on the new row, so its index tells where to
                    ' type. The screen numbers a_sira itself.
                    Dim S As Integer = F.DGV1.CurrentCell.RowIndex
                    For I As Integer = 0 To 4
                        Yaz(F.DGV1, S, ALAN(I), D(I))
                    Next
                Next
                TestDb.Cevapla("Tamam") : F.B_Kaydet.PerformClick()
                F.B_Cik.PerformClick()
            End Sub)
        R.Button3.PerformClick()
        ' Gives the screen time to close before the caller reads TBL_FR_RAPKR.
        TestDb.Bekle(100)
    End Sub

    Private Shared Function Satirlar(ByVal Sql As String, ByVal ParamArray P() As Object) As DataTable
        Return eyaz.SQL_TABLO(Sql, "T", P)
    End Function

    ''' <summary>
    ''' Carriage returns are stripped so the assertions can match lines with vbLf alone. Sections
    ''' appear as a name line, a header line with " | " between fields, and one line per row.
    ''' </summary>
    Private Shared Function Onizleme(ByVal G As FR_Goster) As String
        Return G.PreviewControl1.Controls(0).Text.Replace(vbCr, "")
    End Function

    ''' <summary>
    ''' Calls a non-public instance method such as OnCellDoubleClick or OnKeyDown by reflection,
    ''' with the event argument's own type. The event is thus raised the way the control would raise
    ''' it on user input.
    ''' </summary>
    Private Shared Sub Tikla(ByVal Olay As String, ByVal Kime As Object, ByVal E As EventArgs)
        Kime.GetType().GetMethod(Olay, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {E.GetType()}, Nothing).Invoke(Kime, {E})
    End Sub

    <Fact>
    Public Sub Report_types_and_subtypes_are_added_renamed_and_deleted()
        Dim R As Fr_Rapor = Hazirla()
        R.Button1.PerformClick()
        Dim T As Fr_tur = TestDb.Acik(Of Fr_tur)()
        T.B_Bul.PerformClick()
        ' A double click on a row opens it (the grid's handler joined).
        Tikla("OnCellDoubleClick", T.DGV1.Izgara, New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("Satış", T.Tmetin2.Metin.Text)
        T.Tmetin2.Metin.Text = "Satışlar"
        TestDb.Cevapla("Tamam") : T.B_Kaydet.PerformClick()
        T.B_Cik2.PerformClick()
        T.B_Ekle.PerformClick() : T.Tmetin2.Metin.Text = "Stok"
        TestDb.Cevapla("Tamam") : T.B_Kaydet.PerformClick()
        ' The list now holds the renamed "Satışlar" and the new "Stok".
        Assert.Equal(2, T.DGV1.RowCount)
        ' Row 1 is "Stok". "Evet" confirms the delete and "Tamam" answers the message that follows
        ' it.
        T.DGV1.X_Secili_Satir = 1
        TestDb.Cevapla("Evet", "Tamam") : T.B_Sil.PerformClick()
        Assert.Equal(1, T.DGV1.RowCount)
        T.Dispose()

        ' Enter on a subtype's row opens it with its type; it is renamed.
        R.Button2.PerformClick()
        Dim T2 As Fr_Tur2 = TestDb.Acik(Of Fr_Tur2)()
        T2.B_Bul.PerformClick()
        ' KeyDown is raised on DGV1 itself, unlike the double click, which goes to its Izgara.
        Tikla("OnKeyDown", T2.DGV1, New KeyEventArgs(Keys.Enter))
        Assert.Equal("Satışlar", T2.ComboBox3.Text)
        T2.Tmetin2.Metin.Text = "Günlük Satış"
        TestDb.Cevapla("Tamam") : T2.B_Kaydet.PerformClick()
        T2.Dispose()
        R.Dispose()

        ' The LEFT JOIN would still list a type with no subtype. One row therefore shows both that
        ' Stok was deleted and that the subtype still points at the renamed type.
        Dim G As DataTable = Satirlar("SELECT G1.a_id, G1.a_adi, G2.a_adi AS ALT FROM TBL_FR_GRUP1 AS G1 LEFT JOIN TBL_FR_GRUP2 AS G2 ON G2.a_a_id = G1.a_id")
        Assert.Equal(1, G.Rows.Count)
        Assert.Equal("Satışlar", eyaz.NULA(G, 0, "a_adi"))
        Assert.Equal("Günlük Satış", eyaz.NULA(G, 0, "ALT"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Report_is_added_with_its_sql_and_changed()
        Dim R As Fr_Rapor = Hazirla()
        ' The placeholder @tfrm@ is stored as typed and is not converted on save.
        Dim ID As Long = Ekle(R, "Ürün Listesi", "SELECT a_kod, a_adi FROM @tfrm@stok")
        Dim T As DataTable = Satirlar("SELECT a_adi, a_sinif, a_g1_id, a_g2_id, a_fadi, a_file, a_sql FROM TBL_FR_RAPOR WHERE a_id = @p0", ID)
        ' The two type ids are 1 because Hazirla made the first type and the first subtype in a
        ' fresh database.
        Assert.Equal("Ürün Listesi|1|1|1|Ürün Listesi.frx|SELECT a_kod, a_adi FROM @tfrm@stok", String.Join("|", {eyaz.NULA(T, 0, "a_adi"), eyaz.NULA(T, 0, "a_sinif"), eyaz.NULA(T, 0, "a_g1_id"), eyaz.NULA(T, 0, "a_g2_id"), eyaz.NULA(T, 0, "a_fadi"), eyaz.NULA(T, 0, "a_sql")}))
        Assert.StartsWith("1F8B08", eyaz.NULA(T, 0, "a_file"))

        ' Back on the list, Düzelt opens it again; a new name and a second SQL are saved.
        R.B_Cik2.PerformClick()
        Sec(R, "Ürün Listesi") : R.B_Duzelt.PerformClick()
        Assert.Equal("SELECT a_kod, a_adi FROM @tfrm@stok", R.TextBox2.Text)
        R.Tmetin1.Metin.Text = "Ürünler" : R.TextBox3.Text = "SELECT COUNT(*) AS ADET FROM @tfrm@stok"
        TestDb.Cevapla("Tamam") : R.B_Kaydet.PerformClick()
        ' There is no WHERE clause, so a single row shows that Kaydet updated the report instead
        ' of adding a second one.
        T = Satirlar("SELECT a_adi, a_sql, a_sql1 FROM TBL_FR_RAPOR")
        Assert.Equal(1, T.Rows.Count)
        Assert.Equal("Ürünler", eyaz.NULA(T, 0, "a_adi"))
        Assert.Equal("SELECT COUNT(*) AS ADET FROM @tfrm@stok", eyaz.NULA(T, 0, "a_sql1"))
        R.Dispose()
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Report_criteria_are_defined_and_removed()
        Dim R As Fr_Rapor = Hazirla()
        ' @1-1@ and @1-2@ take the first criterion's two values, and @2@ takes the second
        ' criterion's value.
        Dim ID As Long = Ekle(R, "Satışlar", "SELECT * FROM @tfrm@men_adisyon WHERE a_tarih BETWEEN @1-1@ AND @1-2@ AND a_sid = @2@")
        Kriterler(R, {"Tarih", "Tarih", "Ayni", "01.01.2024", "31.01.2024"}, {"Ürün", "Sayı", "Ayni", "7", ""})
        Dim T As DataTable = Satirlar("SELECT a_sira, a_adi, a_tur, a_kos, a_deg1, a_deg2 FROM TBL_FR_RAPKR WHERE a_id = @p0 ORDER BY a_sira", ID)
        ' An empty a_deg2 still joins in, which leaves the trailing space in "7 ".
        Assert.Equal("1 Tarih Tarih Ayni 01.01.2024 31.01.2024", String.Join(" ", T.Rows(0).ItemArray))
        Assert.Equal("2 Ürün Sayı Ayni 7 ", String.Join(" ", T.Rows(1).ItemArray))

        ' Opened again it lists them; the first is removed and one more added, numbered after the last.
        Dim LISTE As Integer = 0
        TestDb.Acilinca(Of Fr_Kriter)(
            Sub(F)
                LISTE = F.DGV1.Rows.Count
                ' Column 1 of row 0 is the first criterion, "Tarih".
                F.DGV1.CurrentCell = F.DGV1(1, 0)
                F.B_Sil.PerformClick()
                F.B_Ekle.PerformClick()
                Yaz(F.DGV1, F.DGV1.CurrentCell.RowIndex, "a_adi", "Tutar")
                TestDb.Cevapla("Tamam") : F.B_Kaydet.PerformClick()
                F.B_Cik.PerformClick()
            End Sub)
        R.Button3.PerformClick()
        TestDb.Bekle(100)
        Assert.Equal(2, LISTE)
        T = Satirlar("SELECT a_sira, a_adi FROM TBL_FR_RAPKR ORDER BY a_sira")
        Assert.Equal(2, T.Rows.Count)
        ' The new criterion is numbered 3, after the highest remaining a_sira of 2, and not 2 as a
        ' row count would give.
        Assert.Equal("2 Ürün|3 Tutar", String.Join(" ", T.Rows(0).ItemArray) & "|" & String.Join(" ", T.Rows(1).ItemArray))
        R.Dispose()
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Report_is_copied_with_its_criteria_and_the_copy_deleted()
        Dim R As Fr_Rapor = Hazirla()
        Dim ID As Long = Ekle(R, "Ürünler", "SELECT a_adi FROM @tfrm@stok WHERE a_adi LIKE @1@", "SELECT COUNT(*) AS ADET FROM @tfrm@stok")
        Kriterler(R, {"Ürün Adı", "Metin", "Benzer", "", ""})
        R.B_Cik2.PerformClick()
        Sec(R, "Ürünler")
        ' Button5 copies the focused report under the name "Kopya " plus the original name,
        ' together with its criteria and layout.
        TestDb.Cevapla("Tamam") : R.Button5.PerformClick()
        Assert.Equal(2, R.DGV1.Rows.Count)
        ' The copy shows both of its SQL's sections.
        Sec(R, "Kopya Ürünler") : R.B_Sec.PerformClick()
        Dim G As FR_Goster = TestDb.Acik(Of FR_Goster)()
        ' The first SQL is shown as section VERI and the second as DATA1. Stock is empty here, so
        ' VERI has only its header and COUNT gives 0.
        Assert.Contains(vbLf & "VERI" & vbLf & "a_adi" & vbLf, Onizleme(G))
        Assert.Contains(vbLf & "DATA1" & vbLf & "ADET" & vbLf & "0" & vbLf, Onizleme(G))
        G.Dispose()
        Dim T As DataTable = Satirlar("SELECT R.a_id, R.a_sql, R.a_file, K.a_adi FROM TBL_FR_RAPOR AS R INNER JOIN TBL_FR_RAPKR AS K ON K.a_id = R.a_id WHERE R.a_adi = 'Kopya Ürünler'")
        Assert.Equal(1, T.Rows.Count)
        Assert.Equal("SELECT a_adi FROM @tfrm@stok WHERE a_adi LIKE @1@", eyaz.NULA(T, 0, "a_sql"))
        Assert.Equal("Ürün Adı", eyaz.NULA(T, 0, "a_adi"))
        ' The copy's layout matches the original's exactly.
        Assert.Equal(eyaz.NULA(Satirlar("SELECT a_file FROM TBL_FR_RAPOR WHERE a_id = @p0", ID), 0, "a_file"), eyaz.NULA(T, 0, "a_file"))

        ' The copy is deleted with its criteria; the original stays.
        Sec(R, "Kopya Ürünler")
        TestDb.Cevapla("Evet", "Tamam") : R.B_Sil.PerformClick()
        Assert.Equal(1, R.DGV1.Rows.Count)
        ' The copy's id comes from T, read before the delete. No criteria remain under it.
        Assert.Equal(0, Satirlar("SELECT a_id FROM TBL_FR_RAPKR WHERE a_id = @p0", eyaz.NULN(T, 0, "a_id")).Rows.Count)
        ' Only the original report still joins to a criterion.
        Assert.Equal(ID, eyaz.NULN(Satirlar("SELECT R.a_id FROM TBL_FR_RAPOR AS R INNER JOIN TBL_FR_RAPKR AS K ON K.a_id = R.a_id"), 0, "a_id"))
        R.Dispose()
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Report_shows_its_rows_and_filters_them_by_a_criterion()
        Dim R As Fr_Rapor = Hazirla()
        For Each U() As Object In {New Object() {1, "U1", "Çay"}, New Object() {2, "U2", "Su"}, New Object() {3, "U3", "Çorba"}}
            ' With company 1 the rows go into tbl_001_stok, which is the table @tfrm@stok becomes,
            ' as the Sql_Donusum test shows.
            eyaz.SQL_KOS("INSERT INTO tbl_001_stok (a_id, a_kod, a_adi) VALUES (@p0, @p1, @p2)", False, U)
        Next
        Ekle(R, "Ürünler", "SELECT a_kod, a_adi FROM @tfrm@stok WHERE a_adi LIKE @1@ ORDER BY a_kod")
        Kriterler(R, {"Ürün Adı", "Metin", "Benzer", "", ""})
        R.Button4.PerformClick()
        Dim G As FR_Goster = TestDb.Acik(Of FR_Goster)()
        ' The criterion value is empty, so Benzer gives LIKE '%' and all three rows appear,
        ' ordered by a_kod.
        Assert.Contains(vbLf & "VERI" & vbLf & "a_kod | a_adi" & vbLf & "U1 | Çay" & vbLf & "U2 | Su" & vbLf & "U3 | Çorba" & vbLf & vbLf, Onizleme(G))

        ' "Filitre": the value "Ç" keeps the rows whose name starts with it.
        TestDb.Acilinca(Of Fr_Kriter)(
            Sub(F)
                ' Benzer turns "Ç" into LIKE 'Ç%', which keeps Çay and Çorba.
                Yaz(F.DGV1, 0, "a_deg1", "Ç")
                TestDb.Cevapla("Tamam") : F.B_Kaydet.PerformClick()
                F.B_Cik.PerformClick()
            End Sub)
        ' Button6 reopens the criteria on the preview and shows the report again with the new
        ' value.
        G.Button6.PerformClick()
        Assert.Contains(vbLf & "VERI" & vbLf & "a_kod | a_adi" & vbLf & "U1 | Çay" & vbLf & "U3 | Çorba" & vbLf & vbLf, Onizleme(G))
        G.Dispose()

        ' The working folder is moved elsewhere, with its catalog: the preview opens from there.
        Dim YENI As String = Environment.CurrentDirectory & "-tasindi"
        Directory.Move(Environment.CurrentDirectory, YENI)
        ' The connection string is rewritten while CurrentDirectory still holds the old path,
        ' because Replace uses that old path. The order of this line and the next matters.
        eyaz.B_SQL = eyaz.B_SQL.Replace(Environment.CurrentDirectory, YENI)
        Environment.CurrentDirectory = YENI
        R.Button4.PerformClick()
        G = TestDb.Acik(Of FR_Goster)()
        ' The filter "Ç" was saved with the criterion, so it still applies after the move.
        Assert.Contains(vbLf & "VERI" & vbLf & "a_kod | a_adi" & vbLf & "U1 | Çay" & vbLf & "U3 | Çorba" & vbLf & vbLf, Onizleme(G))
        G.Dispose()
        R.Dispose()
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Sql_donusum_buttons_turn_the_real_prefixes_into_placeholders_and_back()
        ' Kur sets up a database in place of Hazirla, because only the SQL boxes are used here.
        TestDb.Kur()
        Dim R As Fr_Rapor = Raporlar()
        R.B_Ekle.PerformClick()
        Dim SQL As String = "SELECT S.a_adi, A.a_mik FROM tbl_001_01_satis AS A INNER JOIN tbl_001_stok AS S ON S.a_id = A.a_sid"
        R.TextBox2.Text = SQL : R.TextBox7.Text = "SELECT * FROM tbl_001_cari"
        ' Button7 converts every SQL box, here TextBox2 and TextBox7. The period prefix
        ' tbl_001_01_ becomes @tper@, not @tfrm@01_.
        R.Button7.PerformClick()
        Assert.Equal("SELECT S.a_adi, A.a_mik FROM @tper@satis AS A INNER JOIN @tfrm@stok AS S ON S.a_id = A.a_sid", R.TextBox2.Text)
        Assert.Equal("SELECT * FROM @tfrm@cari", R.TextBox7.Text)
        ' Button8 reverses the conversion exactly, giving back the original text.
        R.Button8.PerformClick()
        Assert.Equal(SQL, R.TextBox2.Text)
        Assert.Equal("SELECT * FROM tbl_001_cari", R.TextBox7.Text)
        R.Dispose()
    End Sub

    <Fact>
    Public Sub Report_layout_is_designed_saved_to_the_database_and_shown_again()
        Dim R As Fr_Rapor = Hazirla()
        Dim ID As Long = Ekle(R, "Ürünler", "SELECT a_kod FROM @tfrm@stok")
        R.Button4.PerformClick()
        Dim G As FR_Goster = TestDb.Acik(Of FR_Goster)()
        ' "Tasarla": the layout gets a name in the designer, which saves it to its file.
        TestDb.Acilinca(Of FastReport.Design.StandardDesigner.DesignerWindow)(
            Sub(D)
                For Each C As Control In D.Designer.Controls
                    ' The designer's text box holds the report's XML, and the name is inserted as
                    ' an attribute of its Report element.
                    If TypeOf C Is TextBox Then C.Text = C.Text.Replace("<Report ", "<Report ReportInfo.Name=""Ürün Listesi"" ")
                Next
                For Each C As Control In D.Designer.Controls
                    ' Every button on the designer is clicked so that the edited text is saved to
                    ' the layout's file.
                    If TypeOf C Is Button Then CType(C, Button).PerformClick()
                Next
                D.Close()
            End Sub)
        G.Button3.PerformClick()
        ' The shown report now starts with the name written in the designer.
        Assert.StartsWith("Ürün Listesi" & vbLf, Onizleme(G))
        ' Button5 saves the layout to the database. Its message is the one checked last, after the
        ' screens are closed.
        TestDb.Cevapla("Tamam") : G.Button5.PerformClick()
        G.Dispose()

        ' Shown again from the list, the layout comes from the database.
        R.B_Cik2.PerformClick()
        ' Opened from the list, the layout is read back from the database, not the file.
        Sec(R, "Ürünler") : R.B_Sec.PerformClick()
        G = TestDb.Acik(Of FR_Goster)()
        Assert.StartsWith("Ürün Listesi" & vbLf, Onizleme(G))
        G.Dispose()
        R.Dispose()
        Assert.Equal("Rapor Veri Tabanına Kaydedildi.", TestDb.Mesajlar(TestDb.Mesajlar.Count - 1))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Report_is_not_saved_without_its_fields_nor_shown_or_filtered_unsaved()
        Dim R As Fr_Rapor = Hazirla()
        Ekle(R, "Ürünler", "SELECT a_kod FROM @tfrm@stok")
        TestDb.Mesajlar.Clear() : R.B_Cik2.PerformClick()
        R.B_Ekle.PerformClick()
        ' Five answers are queued, one for each of the five messages checked below.
        TestDb.Cevapla("Tamam", "Tamam", "Tamam", "Tamam", "Tamam")
        ' The save is refused with an empty name.
        R.B_Kaydet.PerformClick()
        R.Tmetin1.Metin.Text = "Ürünler" : R.Tmetin2.Metin.Text = "U.frx"
        ' With a name but no SQL, the save is refused for the SQL.
        R.B_Kaydet.PerformClick()
        R.TextBox2.Text = "SELECT 1"
        ' The name repeats the saved "Ürünler", so the save is refused as a duplicate.
        R.B_Kaydet.PerformClick()
        R.Button3.PerformClick()
        R.Button4.PerformClick()
        Assert.Equal({"Rapor Adı boş bırakılamaz.", "Rapor SQL Cümlesi boş bırakılamaz.", "Ürünler kaydı zaten var. Lütfen değiştiriniz.", "Henüz kaydedilmemiş rapora filtre oluşturulamaz.", "Henüz kaydedilmemiş rapor gösterilemez."}, TestDb.Mesajlar.ToArray())
        Assert.Equal(1, Satirlar("SELECT a_id FROM TBL_FR_RAPOR").Rows.Count)
        ' Neither the filter nor the show click opened a preview for the unsaved record.
        Assert.Null(TestDb.Acik(Of FR_Goster)())
        R.Dispose()
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Kosul_Uret_writes_each_criterion_as_an_sql_value_of_its_type()
        Dim R As Fr_Rapor = Hazirla()
        ' The texts fill SQL sections 0 to 3, and Kosul_Uret's second argument picks the section.
        Dim ID As Long = Ekle(R, "Kriterler", "a = @1@ AND b LIKE @2@ AND c = @3@ AND d BETWEEN @4-1@ AND @4-2@ AND e = @4@", "", "", "x = @3@")
        Kriterler(R, {"Müşteri", "Metin", "Ayni", "Ali'nin", ""}, {"Ürün", "Metin", "Benzer", "Ça", ""}, {"Tutar", "Sayı", "Ayni", "12.50", ""}, {"Tarih", "Tarih", "Ayni", "01.02.2024", "29.02.2024"})
        R.Dispose()
        ' "Ali'nin" has its apostrophe doubled. Benzer "Ça" gives 'Ça%' and Sayı "12.50" gives
        ' 12.5. The dates 01.02.2024 and 29.02.2024 become '20240201' and '20240229', and @4@
        ' alone takes the first value.
        Assert.Equal("a = 'Ali''nin' AND b LIKE 'Ça%' AND c = 12.5 AND d BETWEEN '20240201' AND '20240229' AND e = '20240201'", Genel.Kosul_Uret(ID, 0))
        ' Section 3 holds "x = @3@", which gives x = 12.5.
        Assert.Equal("x = 12.5", Genel.Kosul_Uret(ID, 3))
        ' Section 1 is empty, so it gives an empty string.
        Assert.Equal("", Genel.Kosul_Uret(ID, 1))
    End Sub

    <Fact>
    Public Sub Sql_Donusum_puts_the_working_company_into_a_reports_sql()
        TestDb.Yeni()
        ' The working company is restored in Finally, so later tests see it unchanged even when
        ' the assertion fails.
        Dim ESKI() As String = {eyaz.KUL.FIRMA, eyaz.KUL.FIRAD}
        eyaz.KUL.FIRMA = "1" : eyaz.KUL.FIRAD = "Ali'nin Yeri"
        Try
            ' Company "1" becomes 1 for @frmkod@, tbl_001_ for @tfrm@ and tbl_001_01_ for @tper@.
            ' The apostrophe in @frmadi@'s value is doubled.
            Assert.Equal("SELECT 1 AS KOD, 'Ali''nin Yeri' AS FIRMA, A.a_mik FROM tbl_001_01_satis AS A INNER JOIN tbl_001_stok AS S ON S.a_id = A.a_sid",
                         Genel.SQL_Donusum("SELECT @frmkod@ AS KOD, '@frmadi@' AS FIRMA, A.a_mik FROM @tper@satis AS A INNER JOIN @tfrm@stok AS S ON S.a_id = A.a_sid"))
        Finally
            eyaz.KUL.FIRMA = ESKI(0) : eyaz.KUL.FIRAD = ESKI(1)
        End Try
    End Sub

End Class
