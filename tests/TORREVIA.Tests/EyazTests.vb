''' <summary>
''' The rules of the eyaz module that every job rests on: SQL on the stand-in, the null-safe
''' readers, the fixed-width and date / number texts, the message box answers.
''' </summary>
Public Class EyazTests

    <Fact>
    Public Sub SqlKos_and_SqlTablo_run_every_call_shape_on_the_stand_in()
        TestDb.Yeni()
        ' Every call shape of SQL_KOS used here returns True when the statement runs: the SQL
        ' alone, with False or 0 as the second argument, with the connection text B_SQL first, and
        ' with a parameter array bound to @p0, @p1 in order.
        Assert.True(eyaz.SQL_KOS("CREATE TABLE [tbl_x] ([a_id] [int] NOT NULL, [a_adi] [nvarchar] (50) COLLATE Turkish_CI_AS NULL, [a_tutar] [float] NULL)"))
        Assert.True(eyaz.SQL_KOS("INSERT INTO tbl_x (a_id, a_adi, a_tutar) VALUES (1, N'Çay', 2.5)", False))
        Assert.True(eyaz.SQL_KOS("INSERT INTO tbl_x (a_id, a_adi, a_tutar) VALUES (2, 'Su', 1)", 0))
        Assert.True(eyaz.SQL_KOS(eyaz.B_SQL, "INSERT INTO tbl_x (a_id, a_adi, a_tutar) VALUES (3, 'Ayran', 3)"))
        ' The apostrophe in O'Neil goes in as a parameter value, so the text needs no quoting; the
        ' parameterised read at the end of this method gets it back unchanged.
        Assert.True(eyaz.SQL_KOS("INSERT INTO tbl_x (a_id, a_adi) VALUES (@p0, @p1)", True, New Object() {4, "O'Neil"}))

        ' The second argument names the returned table, and rows come back in a_id order, so row 0
        ' is Çay with 2.5 and row 2 is Ayran.
        Dim DT As DataTable = eyaz.SQL_TABLO("SELECT a_id, a_adi, a_tutar FROM tbl_x ORDER BY a_id", "VERI", False, False, False)
        Assert.Equal("VERI", DT.TableName)
        Assert.Equal(4, DT.Rows.Count)
        Assert.Equal("Çay", eyaz.NULA(DT, 0, "a_adi"))
        Assert.Equal(2.5, eyaz.NULD(DT, 0, "a_tutar"))
        Assert.Equal("Ayran", eyaz.NULA(DT, 2, "a_adi"))
        Assert.Equal("O'Neil", eyaz.NULA(eyaz.SQL_TABLO("SELECT a_adi FROM tbl_x WHERE a_id = @p0", "T", New Object() {4}), 0, "a_adi"))
        ' Callers edit the table and add rows to it (ButPan.vb:481-507, SIPARIS_1.vb:78).
        DT.Rows(0)("a_adi") = "Kahve"
        ' Rows.Add with two values fills a_id and a_adi and leaves a_tutar null; the count goes
        ' from 4 to 5, so the returned table accepts edits and new rows.
        DT.Rows.Add(0, "Tümü")
        Assert.Equal(5, DT.Rows.Count)
    End Sub

    <Fact>
    Public Sub Failing_sql_gives_an_empty_table_or_False_and_never_throws()
        TestDb.Yeni()
        eyaz.SQL_KOS("CREATE TABLE tbl_x (a_id int NULL)")
        ' Even a failing SELECT returns a table, empty but still carrying the given name, so
        ' callers can read Rows.Count without a null check.
        Dim DT As DataTable = eyaz.SQL_TABLO("SELECT a_yok FROM tbl_yok", "CARI", False, False, False)
        Assert.NotNull(DT)
        Assert.Equal(0, DT.Rows.Count)
        Assert.Equal("CARI", DT.TableName)
        Assert.False(eyaz.SQL_KOS("UPDATE tbl_yok SET a_id = 1", False))
        ' An empty SQL text is reported as False.
        Assert.False(eyaz.SQL_KOS("", False))
        ' A checked delete of a row that is not there reports False ("Silinmek İstenilen Kayıt
        ' Bulunamıyor"); unchecked it just runs.
        Assert.False(eyaz.SQL_KOS("DELETE FROM tbl_x WHERE a_id = 7", True))
        Assert.True(eyaz.SQL_KOS("DELETE FROM tbl_x WHERE a_id = 7", False))
    End Sub

    <Fact>
    Public Sub Insert_batch_gives_back_scope_identity()
        TestDb.Yeni()
        eyaz.SQL_KOS("CREATE TABLE [tbl_x] ([a_id] [int] IDENTITY(1,1) NOT NULL, [a_adi] [nvarchar] (50) NULL, CONSTRAINT [PK_tbl_x] PRIMARY KEY CLUSTERED ([a_id]) ON [PRIMARY]) ON [PRIMARY]")
        For I As Integer = 1 To 2
            ' The identity starts at 1 and steps by 1, so the batch's SELECT SCOPE_IDENTITY()
            ' gives 1 on the first pass and 2 on the second, read back as a Long through NULN.
            Dim DT As DataTable = eyaz.SQL_TABLO_2005(eyaz.B_SQL, "INSERT INTO tbl_x (a_adi) VALUES (N'A'); " & vbCrLf & " SELECT SCOPE_IDENTITY() AS DEGER", "T", False, False, False, False)
            Assert.Equal(CLng(I), eyaz.NULN(DT, 0, "DEGER"))
        Next
    End Sub

    <Fact>
    Public Sub Null_readers_give_empty_and_zero_for_dbnull_missing_rows_and_columns()
        Dim DT As New DataTable
        DT.Columns.Add("a_adi", GetType(String))
        DT.Columns.Add("a_mik", GetType(Double))
        DT.Columns.Add("a_kod", GetType(String))
        ' a_adi and a_mik are DBNull, while a_kod holds the text "135", which NULN turns into the
        ' number 135.
        DT.Rows.Add(DBNull.Value, DBNull.Value, "135")
        Assert.Equal("", eyaz.NULA(DT, 0, "a_adi"))
        Assert.Equal(0.0, eyaz.NULD(DT, 0, "a_mik"))
        Assert.Equal(0L, eyaz.NULN(DT, 0, "a_mik"))
        Assert.Equal(135L, eyaz.NULN(DT, 0, "a_kod"))
        ' A column that does not exist reads as an empty string, not an error.
        Assert.Equal("", eyaz.NULA(DT, 0, "a_yok"))
        ' Row 1 is one past the only row and -1 is below it; both give the empty or zero result.
        For Each SATIR As Integer In {1, -1}
            Assert.Equal("", eyaz.NULA(DT, SATIR, "a_kod"))
            Assert.Equal(0L, eyaz.NULN(DT, SATIR, "a_kod"))
            Assert.Equal(0.0, eyaz.NULD(DT, SATIR, "a_kod"))
        Next

        ' With AllowUserToAddRows off the grid has exactly one row, so row 1 is out of range and
        ' reads as empty.
        Dim DGV As New DataGridView With {.AllowUserToAddRows = False}
        DGV.Columns.Add("a_kod", "Kod")
        DGV.Rows.Add("7")
        Assert.Equal(7L, eyaz.NULN(DGV, 0, "a_kod"))
        Assert.Equal("", eyaz.NULA(DGV, 1, "a_kod"))
    End Sub

    <Fact>
    Public Sub Yasla_pads_and_cuts_to_the_exact_width()
        ' SOL pads on the right, SAG on the left, and ORT splits the padding: width 5 minus the 3
        ' letters of Çay leaves 2 spaces, one on each side.
        Assert.Equal("Çay  ", eyaz.Yasla("Çay", 5, "SOL"))
        Assert.Equal("  Çay", eyaz.Yasla("Çay", 5, "SAG"))
        Assert.Equal(" Çay ", eyaz.Yasla("Çay", 5, "ORT"))
        ' Text longer than the width is cut to its first characters; even right-aligned, 1234567
        ' keeps its first 5 digits, not its last.
        Assert.Equal("22 Ortalama Alış Birim Fiyat K", eyaz.Yasla("22 Ortalama Alış Birim Fiyat Kdvsiz ", 30, "SOL"))
        Assert.Equal("12345", eyaz.Yasla("1234567", 5, "SAG"))
    End Sub

    <Fact>
    Public Sub Dates_become_the_sql_literal_body_yyyyMMdd()
        TestDb.Yeni()
        ' A dotted day.month.year text, with or without a time part, becomes eight digits of year,
        ' month and day; KTAR keeps only the dotted date and drops the time.
        Assert.Equal("20240105", eyaz.TTAR.TR2UK("05.01.2024"))
        Assert.Equal("20240105", eyaz.TTAR.TR2UK("05.01.2024 14:35:00"))
        Assert.Equal(Today.ToString("yyyyMMdd"), eyaz.TTAR.TR2UK(eyaz.TTAR.TARIH()))
        Assert.Equal(Today.ToString("yyyyMMdd"), eyaz.TTAR.TR2UK(Now.ToShortDateString))
        Assert.Equal("05.01.2024", eyaz.TTAR.KTAR("05.01.2024 14:35:00"))
    End Sub

    <Fact>
    Public Sub Shown_numbers_read_back_and_round_to_kurus()
        TestDb.Yeni()
        ' V_SIL drops the group separator from the formatted text, so Val can read the plain
        ' number back.
        Assert.Equal("1234.50", eyaz.V_SIL(Format(1234.5, "##,###.#0")))
        Assert.Equal(1234.5, Val(eyaz.V_SIL(Format(1234.5, "##,###.#0"))))
        Assert.Equal(2.5, Val(eyaz.V_SIL(CStr(2.5))))
        ' Kurus rounds to the given places with halves going away from zero on both signs: 2.345
        ' to 2.35, -2.345 to -2.35, and 2.995 up to 3.
        Assert.Equal(2.35, eyaz.Kurus(2.345, 2))
        Assert.Equal(-2.35, eyaz.Kurus(-2.345, 2))
        Assert.Equal(2.34, eyaz.Kurus(2.344, 2))
        Assert.Equal(3.0, eyaz.Kurus(2.995, 2))
    End Sub

    <Fact>
    Public Sub Message_box_gives_back_the_button_clicked()
        ' The queued answers are expected to be taken in order: Evet by the first box, Hayır by
        ' the second, Tamam by the third.
        TestDb.Cevapla("Evet", "Hayır", "Tamam")
        Assert.Equal(eyaz.XL_Evet, eyaz.MKUTU("Kayıt silinsin mi?", "HE", "Uyarı"))
        Assert.Equal(eyaz.XL_Hayir, eyaz.SORU("Uyarı", "Yeni kayıt açılsın mı?", "EH"))
        ' The T box's return is not checked; only its text, as the last recorded message, is.
        eyaz.MKUTU("Kayıt Eklendi", "T", "Bilgi")
        Assert.Equal("Kayıt Eklendi", TestDb.Mesajlar(TestDb.Mesajlar.Count - 1))
    End Sub

End Class
