''' <summary>
''' The order screen satisH, opened as "Paket Adisyon" opens it (company 1, branch Merkez), and its
''' dialogs, driven as a person would on a new database.
''' </summary>
Public Class SatisTests

    ' Groups Pizza (sub-group Klasik, its sub-group İnce) and İçecek; Margarita (notes Acılı, Bol Peynirli), Sucuklu and
    ' Öğle Menüsü made in Fırın, Ayran at the Bar; the set menus Akşam Menüsü and Öğle Menüsü (one
    ' pizza, one drink), which also gives one Ayran as İkram; the menu Aile Menüsü; the panel
    ' Favoriler (Ayran); user 123 with every right; two customers; a cancel reason.
    Private Shared Sub Veri()
        ' Kur builds the schema before any row goes in. The statements are inserted in order, so
        ' every kitchen, panel and set-menu row points at products and groups already inserted
        ' above it.
        TestDb.Kur()
        For Each S As String In {
            "INSERT INTO tbl_001_stoktur (a_id, a_kod, a_adi, a_kiskod, a_uyar) VALUES (1, '1', 'Pizza', '1', 'Hayır')",
            "INSERT INTO tbl_001_stoktur (a_id, a_kod, a_adi, a_kiskod, a_uyar) VALUES (2, '2', 'İçecek', '2', 'Hayır')",
            "INSERT INTO tbl_001_stoktur1 (a_gid, a_id, a_kod, a_adi) VALUES (1, 1, '11', 'Klasik')",
            "INSERT INTO tbl_001_stoktur2 (a_gid, a_gid1, a_id, a_kod, a_adi) VALUES (1, 1, 1, '111', 'İnce')",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_grup3, a_sfiyat) VALUES (1, 'P1', 'Margarita', '1', 'Pizza', 'Klasik', 'İnce', 50)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_sfiyat) VALUES (2, 'P2', 'Sucuklu', '2', 'Pizza', '', 60)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_sfiyat) VALUES (3, 'I1', 'Ayran', '3', 'İçecek', '', 10)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_sfiyat) VALUES (4, 'M1', 'Öğle Menüsü', '4', '', '', 70)",
            "INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_grup1, a_grup2, a_sfiyat) VALUES (5, 'M2', 'Akşam Menüsü', '5', '', '', 90)",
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
            "INSERT INTO tbl_001_men_smenu (a_id) VALUES (5)",
            "INSERT INTO tbl_001_men_smenu (a_id) VALUES (4)",
            "INSERT INTO tbl_001_men_smenugrp (a_id, a_gadi, a_mik) VALUES (4, 'Pizzalar', 1)",
            "INSERT INTO tbl_001_men_smenugrp (a_id, a_gadi, a_mik) VALUES (4, 'İçecekler', 1)",
            "INSERT INTO tbl_001_men_smenugstok (a_id, a_gadi, a_sid, a_mik) VALUES (4, 'Pizzalar', 1, 1)",
            "INSERT INTO tbl_001_men_smenugstok (a_id, a_gadi, a_sid, a_mik) VALUES (4, 'Pizzalar', 2, 1)",
            "INSERT INTO tbl_001_men_smenugstok (a_id, a_gadi, a_sid, a_mik) VALUES (4, 'İçecekler', 3, 1)",
            "INSERT INTO tbl_001_men_menu2mas (a_id, a_kod, a_adi, a_sid) VALUES (1, '1', 'Öğle', 4)",
            "INSERT INTO tbl_001_men_menu2det (a_id, a_sid, a_mik) VALUES (1, 3, 1)",
            "INSERT INTO tbl_001_men_menumas (a_id, a_kod, a_adi, a_sira) VALUES (1, '1', 'Aile Menüsü', 1)",
            "INSERT INTO tbl_001_men_menudet (a_id, a_sid, a_fiyat, a_mik) VALUES (1, 1, 45, 2)",
            "INSERT INTO tbl_001_men_menudet (a_id, a_sid, a_fiyat, a_mik) VALUES (1, 3, 8, 2)",
            "INSERT INTO tbl_user (a_id, a_kod, a_adi) VALUES (7, '123', 'Ayşe')",
            "INSERT INTO tbl_001_men_yetki_user (a_userid, a_tutkap, a_urukap, a_adiyaz, a_mutyaz, a_bedelsiz, a_ikram, a_iptal) VALUES (7, 'Evet', 'Evet', 'Evet', 'Evet', 'Evet', 'Evet', 'Evet')",
            "INSERT INTO tbl_001_cari (a_id, a_kod, a_adi, a_ftel, a_barkod) VALUES (5, 'C5', 'Ali Veli', '02161112233', '8690005')",
            "INSERT INTO tbl_001_cari (a_id, a_kod, a_adi, a_ftel, a_barkod) VALUES (6, 'C6', 'Ayşe Kaya', '02164445566', '8690006')",
            "INSERT INTO tbl_001_men_iptal_neden (a_id, a_kod, a_adi) VALUES (3, '03', 'Yanlış sipariş')"}
            ' The statement itself is the assertion's message, so a failing insert names itself at
            ' once instead of a later step failing on missing data.
            Assert.True(eyaz.SQL_KOS(S, True), S)
        Next
    End Sub

    ' Raises a control's event (OnClick, OnMouseDown ...) as the mouse or the keyboard does.
    Private Shared Sub Olay(ByVal C As Object, ByVal Ad As String, ByVal E As EventArgs)
        ' GetMethod looks only at non-public instance methods, which is where the On* handlers
        ' live. An unknown name returns Nothing and an overloaded one throws, so a wrong handler
        ' name fails the test here rather than skipping the event.
        C.GetType().GetMethod(Ad, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {E})
    End Sub

    ' Runs Islem on the dialog of type T that Ac opens (TestDb.Diyalog); the order screen is left
    ' closed afterwards.
    Private Shared Sub Diyalog(Of T As Form)(ByVal Ac As Action, ByVal Islem As Action(Of T))
        ' The wrapper runs Islem first and then disposes the dialog only when it is a satisH. The
        ' order screen is therefore closed even when Islem never presses Çıkış, while dialogs of
        ' other types are not disposed here.
        TestDb.Diyalog(Of T)(Ac, Sub(F)
                                     Islem(F)
                                     If TypeOf F Is satisH Then F.Dispose()
                                 End Sub)
    End Sub

    ' "Paket Adisyon" on the main window: company 1 and branch Merkez, then Islem on the order
    ' screen (which it leaves with Çıkış). The screen's login changes the program's user: it is
    ' set back afterwards.
    Private Shared Sub Paket_Adisyon(ByVal Islem As Action(Of satisH))
        ' The user's code and name are saved and then blanked, so the screen starts with no one
        ' logged in. The Finally block puts them back even when Islem throws.
        Dim KUL As String() = {eyaz.KUL.KOD, eyaz.KUL.ADI}
        eyaz.KUL.KOD = "" : eyaz.KUL.ADI = ""
        ' The main window is shown only when it is hidden, so repeated calls reuse the same
        ' window.
        If Not Genel.F_Ana.Visible Then Genel.F_Ana.Show()
        ' This is set up before Button7 is clicked. It picks company 1 and branch 1 (the branch
        ' the first test reads back as Merkez) and confirms.
        TestDb.Acilinca(Of Firma_Subesi)(Sub(F)
                                             F.Sec_Firma.SelectedValue = 1
                                             F.Sec_Sube.SelectedValue = 1
                                             F.B_Tamam.PerformClick()
                                         End Sub)
        Try
            Diyalog(Of satisH)(Sub() Genel.F_Ana.Button7.PerformClick(), Islem)
        Finally
            eyaz.KUL.KOD = KUL(0) : eyaz.KUL.ADI = KUL(1)
        End Try
    End Sub

    ' Lock, then the user's code and Enter.
    Private Shared Sub Giris(ByVal F As satisH, ByVal Kod As String)
        ' Button7 locks the screen first, so the code goes into the login box that the lock shows.
        ' Chr(13) then submits it as the Enter key would.
        F.Button7.PerformClick()
        F.TextBox4.Text = Kod
        Olay(F.TextBox4, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
    End Sub

    ' The rows of a query, fields joined by "|" and rows by ";".
    Private Shared Function Satirlar(ByVal Sql As String) As String
        ' DBNull fields join as empty text, which is why the expected strings hold "||" for an
        ' empty star or note. A query with no rows gives an empty string.
        Dim T As DataTable = eyaz.SQL_TABLO(Sql, "T", False, False, False)
        Return String.Join(";", T.Rows.Cast(Of DataRow).Select(Function(R) String.Join("|", R.ItemArray)))
    End Function

    ' The ticket's lines: product, star, count, portion, quantity, price, amount, note, sale type.
    Private Const SATIR As String = "SELECT a_sid, a_yildiz, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_not, a_satdurum FROM tbl_001_men_adisyon ORDER BY a_sira"

    ''' <summary>
    ''' Left button, one click, at point (5, 5). Every mouse-down in these tests shares this one
    ''' value, and none of them changes it.
    ''' </summary>
    Private Shared ReadOnly FARE As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)

    ' Taps the ButPan button that shows Yazi.
    Private Shared Sub Dokun(ByVal F As satisH, ByVal Yazi As String)
        ' Only visible buttons count, so a caption still held by a hidden button is skipped. First
        ' throws when nothing matches, which fails the test at the tap.
        F.ButPan1.Panel3.Controls.OfType(Of Button).First(Function(B) B.Visible AndAlso B.Text = Yazi).PerformClick()
    End Sub

    <Fact>
    Public Sub Order_by_the_group_lists_with_notes_count_portion_and_sale_type_then_kitchen_bill_and_leave()
        ' Each test starts from Veri's rows; the expected ids below (product 1 Margarita, kitchen
        ' 2 Bar, user 7, reason 3) come from there.
        Veri()
        Dim ARA As New List(Of String)
        Paket_Adisyon(Sub(F)
                          ' Before login the screen shows its title, branch Merkez, the table
                          ' SATIŞ with a negative Tag, the customer PERAKENDE SATIŞ, and only
                          ' Satış among the sale types.
                          ARA.Add(F.Text & "|" & F.Label6.Text & "|" & F.SMASA.Text & "|" & (Val(F.SMASA.Tag) < 0) & "|" & F.Label2.Text & "|" & String.Join(",", F.ComboBox1.Items.Cast(Of String)))
                          ' Locking with no open bill shows the login group and hides TabControl2,
                          ' giving "True|False".
                          F.Button7.PerformClick()
                          ARA.Add(F.GroupBox1.Visible & "|" & F.TabControl2.Visible)
                          ' After code 123 the program's user is Ayşe and the login group hides.
                          ' Her Evet for İkram and Bedelsiz adds those two sale types.
                          Giris(F, "123")
                          ARA.Add(eyaz.KUL.ADI & "|" & F.GroupBox1.Visible & "|" & String.Join(",", F.ComboBox1.Items.Cast(Of String)))
                          ' Index 1 is Pizza. ListBox2 gets two entries, and DGV2's first row
                          ' shows Margarita and Sucuklu.
                          F.ListBox1.SelectedIndex = 1
                          ARA.Add(F.ListBox2.Items.Count & "|" & F.DGV2("a_adi1", 0).Value & "|" & F.DGV2("a_adi2", 0).Value)
                          ' Narrowing to Klasik and then İnce still leaves Margarita, whose stock
                          ' row carries all three group names.
                          F.ListBox2.SelectedIndex = 1
                          F.ListBox3.SelectedIndex = 1
                          ' Picking the cell fills the name, the price 50.00 and the product's two
                          ' notes into ListBox7.
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi1", 0)
                          ARA.Add(F.Label10.Text & "|" & F.Label4.Text & "|" & String.Join(",", F.ListBox7.Items.Cast(Of String)))
                          ' Count 1 + 1 + 1 - 1; then the portion box has had the focus: 1 + 0.5.
                          For Each P As PictureBox In {F.PictureBox1, F.PictureBox1, F.PictureBox2}
                              Olay(P, "OnMouseDown", FARE)
                          Next
                          Olay(F.Tb_Porsiyon, "OnGotFocus", EventArgs.Empty)
                          Olay(F.PictureBox1, "OnMouseDown", FARE)
                          ' A tap on the count box shows the keypad with the count selected; its
                          ' Kapat hides it. (Its keys type with SendKeys, which reaches no window
                          ' under Xvfb without a window manager.)
                          Olay(F.Tb_Adet, "OnMouseDown", FARE)
                          ' Expected "True|2": the keypad is visible and the count 2 is selected
                          ' in the box.
                          ARA.Add(F.Keypad2.Visible & "|" & F.Tb_Adet.SelectedText)
                          Olay(F.Keypad2.Kapat_Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(F.Keypad2.Kapat_Link.Links(0)))
                          ARA.Add(F.Keypad2.Visible.ToString)
                          ' The product has notes: Ozellik opens, "Acılı" is tapped and chosen.
                          Diyalog(Of Ozellik)(Sub() F.Button1.PerformClick(),
                                              Sub(O)
                                                  ' Button1 of ButList1 is the first note, Acılı, and
                                                  ' Sec confirms it. The stored note comes back as "
                                                  ' Acılı", with a leading space.
                                                  O.ButList1.Button1.PerformClick()
                                                  Olay(O.ButList1.Sec, "OnClick", EventArgs.Empty)
                                              End Sub)
                          ' Once Ozellik closes, the order screen must be enabled again for the
                          ' following steps.
                          Assert.True(F.Enabled, "The order screen is usable again after Ozellik.")
                          ' After the add there is one line and the total is 100.00. The count box
                          ' is back at 1, and a bill number above 0 has been given. The saved line
                          ' holds count 2, portion 1.5, quantity 3, price 50 and amount 100.
                          ARA.Add(F.XGrid1.Rows.Count & "|" & F.Label15.Text & "|" & F.Tb_Adet.Text & "|" & (Val(F.L_ANOSU.Text) > 0))
                          ' With Bedelsiz the shown price turns to "0". The next Margarita line is
                          ' saved with price 0, amount 0 and sale type 1, and it keeps portion
                          ' 1.5.
                          F.ComboBox1.SelectedItem = "Bedelsiz"
                          ARA.Add(F.Label4.Text)
                          ' Sec with no note tapped adds the line without a note.
                          Diyalog(Of Ozellik)(Sub() F.Button1.PerformClick(), Sub(O) Olay(O.ButList1.Sec, "OnClick", EventArgs.Empty))
                          ' Quick-add: Ayran goes on the ticket as it is picked (the first list
                          ' leaves no İnce filter behind).
                          F.CheckBox1.Checked = True
                          ' Index 2 is İçecek. ListBox3 lists only Tümü, so nothing is left
                          ' filtered to İnce.
                          F.ListBox1.SelectedIndex = 2
                          ARA.Add(String.Join(",", F.ListBox3.Items.Cast(Of String)))
                          ' With quick-add on, the click alone adds Ayran. That makes three lines
                          ' and 100 + 0 + 10 = 110.00, with the newest line at row 0 marked with
                          ' *.
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi1", 0)
                          ARA.Add(F.XGrid1.Rows.Count & "|" & F.Label15.Text & "|" & F.XGrid1("a_yildiz", 0).Value)
                          ' Button2 sends the lines to the kitchens, which clears the star on rows
                          ' 0 and 2 and gives "|".
                          F.Button2.PerformClick()
                          ARA.Add(F.XGrid1("a_yildiz", 0).Value & "|" & F.XGrid1("a_yildiz", 2).Value)
                          ' Button5 queues the bill, and Button6 leaves the screen, which disposes
                          ' it (the last entry, "True").
                          F.Button5.PerformClick()
                          F.Button6.PerformClick()
                          ARA.Add(F.IsDisposed.ToString)
                      End Sub)
        Assert.Equal({"TalriNo Paket Adisyon Modülü|Merkez|SATIŞ|True|PERAKENDE SATIŞ|Satış",
                      "True|False", "Ayşe|False|Satış,İkram,Bedelsiz",
                      "2|Margarita|Sucuklu",
                      "Margarita|50.00|Acılı,Bol Peynirli",
                      "True|2", "False",
                      "1|100.00|1|True", "0", "Tümü",
                      "3|110.00|*", "|", "True"}, ARA.ToArray())
        ' The lines are listed in a_sira order: Margarita with count 2 × portion 1.5 = quantity 3
        ' and note Acılı; the Bedelsiz Margarita at price 0 with type 1; and Ayran at 10 with type
        ' 0.
        Assert.Equal("1||2|1.5|3|50|100| Acılı|0;1||1|1.5|1.5|0|0||1;3||1|1.5|1.5|10|10||0", Satirlar(SATIR))
        ' Every line is on bill 1 at Paket Adisyon, for user 7, company 1 and branch 1. Both
        ' Margaritas go to kitchen 1 (Fırın) and Ayran goes to kitchen 2 (Bar).
        Assert.Equal("1|Paket Adisyon|7|1|1|1;1|Paket Adisyon|7|1|1|1;1|Paket Adisyon|7|1|1|2", Satirlar("SELECT a_master_id, a_yer, a_userid, a_cid, a_subeid, a_mutfakid FROM tbl_001_men_adisyon ORDER BY a_sira"))
        ' One ticket per kitchen, and the bill, queued for the print server by the user.
        Assert.Equal("ADİSYON|YAZ.BAT |H|1|7;SİPARİŞ|YAZICI1|H|1|7;SİPARİŞ|YAZICI2|H|0|7",
                     Satirlar("SELECT a_tur, a_komut, a_durum, a_veri LIKE '%Margarita%', a_user FROM tbl_001_men_pserver ORDER BY a_tur, a_komut"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Picks_by_the_panel_list_the_touch_panel_and_a_set_menu_adds_a_whole_menu_and_sends_on_leaving()
        Veri()
        Dim ARA As New List(Of String)
        Paket_Adisyon(Sub(F)
                          Giris(F, "123")
                          ' The whole menu Aile Menüsü (Menüler tab) opens the bill.
                          F.TabControl1.SelectedIndex = 1
                          ' Index 0 of ListBox5 is Aile Menüsü.
                          F.ListBox5.SelectedIndex = 0
                          ' Button13 adds the menu's lines at the menu's own prices: Margarita 2 ×
                          ' 45 = 90 and Ayran 2 × 8 = 16. That gives 106.00 and opens a bill.
                          F.Button13.PerformClick()
                          ARA.Add(F.XGrid1.Rows.Count & "|" & F.Label15.Text & "|" & (Val(F.L_ANOSU.Text) > 0))
                          F.TabControl1.SelectedIndex = 0
                          F.CheckBox1.Checked = True
                          ' The panel Favoriler keeps Ayran at row 1, second column.
                          Olay(F.ListBox4, "OnClick", EventArgs.Empty)
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi2", 1)
                          ' The touch panel: group Pizza, then Sucuklu.
                          F.CheckBox2.Checked = True
                          ' With the touch panel on, tapping Pizza shows its products, and tapping
                          ' Sucuklu adds it at 60.
                          Dokun(F, "Pizza")
                          Dokun(F, "Sucuklu")
                          ' The set menu: its first pick adds the menu at its price and the pick at
                          ' 0; a second pizza passes the group's limit.
                          F.TabControl1.SelectedIndex = 1
                          ' PAN_KOD reads Seçimli Menüler. The rows are the İçecekler heading,
                          ' Ayran, the Pizzalar heading, and then Margarita and Sucuklu side by
                          ' side in row 3.
                          F.ListBox6.SelectedValue = 4
                          ARA.Add(F.PAN_KOD.Text & "|" & F.DGV2("a_adi1", 0).Value & "|" & F.DGV2("a_adi1", 1).Value & "|" & F.DGV2("a_adi1", 2).Value & "|" & F.DGV2("a_adi2", 3).Value)
                          ' The first pick, Margarita, adds Öğle Menüsü at 70 and Margarita at 0.
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi1", 3)
                          ' This answer is set up before the click it serves: Sucuklu would be a
                          ' second pizza over Pizzalar's a_mik of 1, so it is refused with a
                          ' message.
                          TestDb.Cevapla("Tamam")
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi2", 3)
                          ' Ayran from İçecekler goes in at 0. There are now 7 lines and 106 + 10
                          ' + 60 + 70 + 0 + 0 = 246.00.
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi1", 1)
                          ARA.Add(F.XGrid1.Rows.Count & "|" & F.Label15.Text)
                          ' Aile Menüsü again, on the open bill.
                          F.Button13.PerformClick()
                          ARA.Add(F.XGrid1.Rows.Count & "|" & F.Label15.Text)
                          ' Leaving with unsent lines sends them, as the print-queue check below
                          ' shows.
                          F.Button6.PerformClick()
                      End Sub)
        Assert.Equal({"2|106.00|True", "Seçimli Menüler|İçecekler|Ayran|Pizzalar|Sucuklu", "7|246.00", "9|352.00"}, ARA.ToArray())
        Assert.Equal({"Pizzalar grubu içinden 1 adet den fazla ürün seçilemez."}, TestDb.Mesajlar.ToArray())
        Assert.Equal("1||2|1|2|45|90||0;3||2|1|2|8|16||0;3||1|1|1|10|10||0;2||1|1|1|60|60||0;4||1|1|1|70|70||0;1||1|1|1|0|0||0;3||1|1|1|0|0||0;1||2|1|2|45|90||0;3||2|1|2|8|16||0",
                     Satirlar(SATIR))
        ' The first two lines are still 0-Bekleyen. Margarita goes to kitchen 1 and Ayran to
        ' kitchen 2.
        Assert.Equal("1|0-Bekleyen|Paket Adisyon|1|1|1;1|0-Bekleyen|Paket Adisyon|1|1|2", Satirlar("SELECT a_master_id, a_durum, a_yer, a_cid, a_subeid, a_mutfakid FROM tbl_001_men_adisyon WHERE a_sira < 3 ORDER BY a_sira"))
        ' Leaving sends the ticket: one ticket per kitchen, Aile Menüsü's lines (2 X 1) among them.
        Assert.Equal("YAZICI1|1;YAZICI2|1", Satirlar("SELECT a_komut, a_veri LIKE '%2  X   1%' FROM tbl_001_men_pserver ORDER BY a_komut"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    ' Taps ticket row Satir, and answers Islem with the button that has caption Dugme.
    Private Shared Sub Satir_Islem(ByVal F As satisH, ByVal Satir As Integer, ByVal Dugme As String, Optional ByVal Islem As Action(Of Islem) = Nothing)
        Diyalog(Of Islem)(Sub() Olay(F.XGrid1.Izgara, "OnCellClick", New DataGridViewCellEventArgs(4, Satir)),
                          Sub(I)
                              If Islem IsNot Nothing Then Islem(I)
                              Array.Find({I.Button1, I.Button2, I.Button3, I.Button4}, Function(B) B.Text = Dugme).PerformClick()
                          End Sub)
    End Sub

    ' Miktar: the quantity, then ONAY.
    Private Shared Sub Miktar_Gir(ByVal Ac As Action, ByVal Miktar As String)
        Diyalog(Of Miktar)(Ac, Sub(M)
                                   M.TextBox1.Text = Miktar
                                   M.Button1.PerformClick()
                               End Sub)
    End Sub

    <Fact>
    Public Sub A_ticket_line_changes_quantity_and_note_deletes_unsent_and_cancels_sent_with_a_reason()
        Veri()
        Dim ARA As New List(Of String)
        Paket_Adisyon(Sub(F)
                          Giris(F, "123")
                          ' Quick-add is on and İçecek is chosen. Each of the two clicks below
                          ' adds its own Ayran line.
                          F.CheckBox1.Checked = True
                          F.ListBox1.SelectedIndex = 2
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi1", 0)
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi1", 0)
                          ' The ticket shows the newest line first.
                          Miktar_Gir(Sub() Satir_Islem(F, 0, "MİKTAR"), "3")
                          ' The typed text Buzlu is saved as the note, without the leading space
                          ' that a tapped note gets.
                          Diyalog(Of Ozellik)(Sub() Satir_Islem(F, 0, "ÖZELLİK"),
                                              Sub(O)
                                                  O.ButList1.TextBox1.Text = "Buzlu"
                                                  Olay(O.ButList1.Sec, "OnClick", EventArgs.Empty)
                                              End Sub)
                          ' Row 1 is the first Ayran. It is unsent, so SİL removes it with no
                          ' cancel log and no reason.
                          Satir_Islem(F, 1, "SİL")
                          ' One line is left: count 3 × 10 = 30, marked unsent with *.
                          ARA.Add(Satirlar(SATIR) & "|" & F.Label15.Text)
                          ' Button2 sends the line, so the steps below work on a sent line.
                          F.Button2.PerformClick()
                          ' A sent line: only SİL (the user may cancel) and ÇIK.
                          Satir_Islem(F, 0, "ÇIK", Sub(I) ARA.Add(I.Label5.Text & "|" & I.Label6.Text & "|" & I.Label7.Text & "|" & I.Button1.Enabled & I.Button2.Enabled & I.Button3.Enabled & I.Button4.Enabled))
                          ' More than the line holds is refused; then 1 of 3 is cancelled: a wrong
                          ' user code, then 123 and the reason picked in Iptal_Neden.
                          TestDb.Cevapla("Tamam")
                          Miktar_Gir(Sub() Satir_Islem(F, 0, "SİL"), "5")
                          ' Each cancel first tries code 999, which raises a message and is
                          ' answered, and then code 123. B_Bul lists the reasons, and row 0 is
                          ' Yanlış sipariş (id 3). Button2 then confirms.
                          Dim Iptal As Action(Of Urun_Iptal) = Sub(U)
                                                                   U.TextBox1.Text = "999"
                                                                   TestDb.Cevapla("Tamam")
                                                                   U.Button2.PerformClick()
                                                                   U.TextBox1.Text = "123"
                                                                   Diyalog(Of Iptal_Neden)(Sub() U.Button1.PerformClick(),
                                                                                           Sub(N)
                                                                                               N.B_Bul.PerformClick()
                                                                                               N.DGV1.X_Secili_Satir = 0
                                                                                               N.B_Sec.PerformClick()
                                                                                           End Sub)
                                                                   U.Button2.PerformClick()
                                                               End Sub
                          ' Miktar opens from SİL with 1. Its ONAY opens Urun_Iptal, which Iptal
                          ' handles.
                          Diyalog(Of Urun_Iptal)(Sub() Miktar_Gir(Sub() Satir_Islem(F, 0, "SİL"), "1"), Iptal)
                          ' 3 − 1 = 2 are left, at 2 × 10 = 20.00.
                          ARA.Add(Satirlar(SATIR) & "|" & F.Label15.Text)
                          ' The other 2: the line goes.
                          Diyalog(Of Urun_Iptal)(Sub() Miktar_Gir(Sub() Satir_Islem(F, 0, "SİL"), "2"), Iptal)
                          ARA.Add(F.XGrid1.Rows.Count.ToString)
                          F.Button6.PerformClick()
                      End Sub)
        Assert.Equal({"3|*|3|1|3|10|30|Buzlu|0|30.00",
                      "Ayran|3 / 10|Buzlu|TrueFalseFalseTrue",
                      "3||2|1|2|10|20|Buzlu|0|20.00", "0"}, ARA.ToArray())
        ' The refusal comes first, followed by one wrong-code message for each of the two cancels.
        Assert.Equal({"Silinmek istenilen miktar varolandan büyük olamaz.", "Kullanıcı Kodu Hatalı. Lütfen Tekrar Deneyiniz.", "Kullanıcı Kodu Hatalı. Lütfen Tekrar Deneyiniz."}, TestDb.Mesajlar.ToArray())
        ' Each cancel is logged with the user and the reason, and sends a cancel ticket to the Bar.
        Assert.Equal("1|2|3|1|10|10|Buzlu|7|3;2|2|3|2|10|20|Buzlu|7|3", Satirlar("SELECT a_id, a_sira, a_sid, a_mik, a_brf, a_tut, a_not, a_userid, a_sebepid FROM tbl_001_men_silinen ORDER BY a_id"))
        ' The queue is ordered by time and then by whether the ticket holds PTAL: first the send,
        ' then the two cancels, all for YAZICI2.
        Assert.Equal("YAZICI2|0;YAZICI2|1;YAZICI2|1", Satirlar("SELECT a_komut, a_veri LIKE '%PTAL%' FROM tbl_001_men_pserver ORDER BY a_saat, a_veri LIKE '%PTAL%'"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Guest_count_and_customer_by_code_barcode_and_search_go_on_the_bill_and_its_lines()
        Veri()
        Dim ARA As New List(Of String)
        ' Kod types into TextBox5 and presses Enter. It then records the customer's name, the id
        ' kept in Label2.Tag, and what is left in the box.
        Dim Kod As Action(Of satisH, String) = Sub(F, Yazi)
                                                   F.TextBox5.Text = Yazi
                                                   Olay(F.TextBox5, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
                                                   ARA.Add(F.Label2.Text & "|" & F.Label2.Tag & "|" & F.TextBox5.Text)
                                               End Sub
        Paket_Adisyon(Sub(F)
                          Giris(F, "123")
                          ' A click on Label3 opens Kisi_Sayisi, and 4 guests end up in TextBox3.
                          Diyalog(Of Kisi_Sayisi)(Sub() Olay(F.Label3, "OnClick", EventArgs.Empty),
                                                  Sub(K)
                                                      K.TextBox4.Text = "4"
                                                      K.Button1.PerformClick()
                                                  End Sub)
                          ARA.Add(F.TextBox3.Text)
                          ' Code C6 finds Ayşe Kaya (id 6) and clears the box.
                          Kod(F, "C6")
                          ' The barcode 8690005 finds Ali Veli (id 5).
                          Kod(F, "8690005")
                          ' This answers the "Üye Kaydı Bulunamadı" message for C9. Ali Veli stays
                          ' as the customer, and the box keeps C9.
                          TestDb.Cevapla("Tamam")
                          Kod(F, "C9")
                          F.CheckBox1.Checked = True
                          F.ListBox1.SelectedIndex = 2
                          ' The Ayran line is saved with the current customer, 5.
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi1", 0)
                          ARA.Add(Satirlar("SELECT a_cid FROM tbl_001_men_adisyon"))
                          ' PictureBox3 opens the musteri search. "Kaya" is searched with Button1,
                          ' and Button2 takes Ayşe Kaya (id 6).
                          Diyalog(Of musteri)(Sub() Olay(F.PictureBox3, "OnClick", EventArgs.Empty),
                                              Sub(M)
                                                  M.TextBox1.Text = "Kaya"
                                                  M.Button1.PerformClick()
                                                  M.Button2.PerformClick()
                                              End Sub)
                          ARA.Add(F.Label2.Text & "|" & F.Label2.Tag)
                          F.Button6.PerformClick()
                      End Sub)
        Assert.Equal({"4", "Ayşe Kaya|6|", "Ali Veli|5|", "Ali Veli|5|C9", "5", "Ayşe Kaya|6"}, ARA.ToArray())
        Assert.Equal({"Üye Kaydı Bulunamadı"}, TestDb.Mesajlar.ToArray())
        ' The line's a_cid follows the search and becomes 6. The bill head below keeps a_cari_id
        ' 5, 4 guests, branch 1 and user 7.
        Assert.Equal("6", Satirlar("SELECT a_cid FROM tbl_001_men_adisyon"))
        Assert.Equal("5|4|1|7", Satirlar("SELECT a_cari_id, a_kisi_sayisi, a_subeid, a_userid FROM tbl_001_men_adisyonmas"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Refusals_and_the_Ikram_rules()
        Veri()
        ' No kitchen makes Tatlı, a drink pick of the set menu Öğle Menüsü.
        Assert.True(eyaz.SQL_KOS("INSERT INTO tbl_001_stok (a_id, a_kod, a_adi, a_okod, a_sfiyat) VALUES (6, 'T1', 'Tatlı', '6', 20)", True))
        Assert.True(eyaz.SQL_KOS("INSERT INTO tbl_001_men_smenugstok (a_id, a_gadi, a_sid, a_mik) VALUES (4, 'İçecekler', 6, 1)", True))
        Dim ARA As New List(Of String)
        ' Ekle sets the sale type, clicks column Kolon of row 0, and adds with Button1.
        Dim Ekle As Action(Of satisH, String, String) = Sub(F, Tur, Kolon)
                                                            F.ComboBox1.SelectedItem = Tur
                                                            TestDb.Hucre_Tikla(F.DGV2, Kolon, 0)
                                                            F.Button1.PerformClick()
                                                        End Sub
        Paket_Adisyon(Sub(F)
                          ' These four answers cover the three refusals before login (no product,
                          ' then an empty bill for both Button2 and Button5) and the wrong code
                          ' 999.
                          TestDb.Cevapla("Tamam", "Tamam", "Tamam", "Tamam")
                          F.Button1.PerformClick()
                          F.Button2.PerformClick()
                          F.Button5.PerformClick()
                          Giris(F, "999")
                          Giris(F, "123")
                          ' This answers the kitchen refusal: column a_adi2 of row 1 in Öğle
                          ' Menüsü is Tatlı, which has no row in men_urunmutfak.
                          TestDb.Cevapla("Tamam")
                          F.TabControl1.SelectedIndex = 1
                          F.ListBox6.SelectedValue = 4
                          TestDb.Hucre_Tikla(F.DGV2, "a_adi2", 1)
                          F.Button1.PerformClick()
                          F.TabControl1.SelectedIndex = 0
                          ' Group Tümü: Margarita, Sucuklu, Ayran and Öğle Menüsü, whose İkram list
                          ' (men_menu2det) gives one Ayran.
                          F.ListBox1.SelectedIndex = 2
                          F.ListBox1.SelectedIndex = 0
                          ' These four answers cover the four refusals below.
                          TestDb.Cevapla("Tamam", "Tamam", "Tamam", "Tamam")
                          ' İkram Ayran is refused because no set menu is on the bill yet.
                          Ekle(F, "İkram", "a_adi3")
                          ' Öğle Menüsü is sold at 70.
                          Ekle(F, "Satış", "a_adi4")
                          ' İkram Sucuklu is refused because the menu's men_menu2det lists only
                          ' Ayran.
                          Ekle(F, "İkram", "a_adi2")
                          ' İkram Ayran goes in at 0 with sale type 2. The sale type falls back to
                          ' Satış, and the total stays 70.00.
                          Ekle(F, "İkram", "a_adi3")
                          ARA.Add(F.ComboBox1.Text & "|" & F.Label15.Text)
                          ' A second İkram Ayran is over men_menu2det's a_mik of 1 and is refused.
                          Ekle(F, "İkram", "a_adi3")
                          ' Locking is refused while a bill is open, so the login group stays
                          ' hidden and TabControl2 stays visible.
                          F.Button7.PerformClick()
                          ARA.Add(F.GroupBox1.Visible & "|" & F.TabControl2.Visible)
                          F.Button6.PerformClick()
                      End Sub)
        Assert.Equal({"Satış|70.00", "False|True"}, ARA.ToArray())
        Assert.Equal({"Ürün Seçmeden Kayıt Eklenemez.", "Adisyonda Yazdırılacak Ürün Yok", "Adisyonda Yazdırılacak Ürün Yok",
                      "Kullanıcı Kodu Hatalı. Lütfen Tekrar Deneyiniz.",
                      "Seçilen Ürünün Merkez Şubesinde hangi mutfakta üretileceği belli değil.",
                      "Adisyonda Serbest Menü ürünü olmadan ikram eklenemez.",
                      "Seçilen Ürün Adisyonda olan Serbest Menüler İçinde Yok. İkram Edilemez.",
                      "Ürün Yeteri Sayıda İkram Edilmiş. Daha fazla ikram edilemez.",
                      "Adisyonu olan pencere Kilitlenemez."}, TestDb.Mesajlar.ToArray())
        Assert.Equal("4||1|1|1|70|70||0;3||1|1|1|0|0||2", Satirlar(SATIR))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

End Class
