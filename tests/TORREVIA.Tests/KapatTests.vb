''' <summary>
''' Closing a ticket from the order screen (satisH): Button3 pays an amount in Tutar_Kapat,
''' Button4 pays by items in tahsilat. Each test opens the order screen as ANA's "Paket Adisyon"
''' does, adds lines through it and drives the dialog as a person would.
''' </summary>
Public Class KapatTests

    ' The rows of a query, each as its values joined by "/", joined by "|".
    Private Shared Function Oku(ByVal Sql As String) As String
        ' DBNull becomes an empty field, so a row with nulls keeps its slashes, as in 1//|2/154/B
        ' for a bank with no balance written; no rows give an empty string.
        Dim L As New List(Of String)
        For Each R As DataRow In eyaz.SQL_TABLO(Sql, "T", False, False, False).Rows
            L.Add(String.Join("/", R.ItemArray.Select(Function(V) If(IsDBNull(V), "", CStr(V)))))
        Next
        Return String.Join("|", L)
    End Function

    ' A new database with the rows no screen of this program writes: the working user (KUL.KOD,
    ' as the start leaves it: warehouse, cash box and bank 1 in the working company, open-account
    ' right), a cash box, two banks, the payment types, two customers and two products of the
    ' Merkez kitchen (VAT 10%).
    Private Shared Sub Kur()
        TestDb.Kur()
        ' U is KUL.KOD turned into a number and back into text, the form used in the a_id and
        ' a_userid values; F is the company table prefix put before each table name.
        Dim U As String = CStr(Val(eyaz.KUL.KOD))
        Dim F As String = eyaz.KUL.tfrm
        For Each S As String In {
            "INSERT INTO tbl_user (a_id, a_kod, a_adi, a_perid, a_depoid) VALUES (" & U & ", '" & U & "', 'Kasiyer', 0, 1)",
            "INSERT INTO tbl_userfrm (a_userid, a_firma, a_depoid, a_kasaid, a_bankaid, a_perid) VALUES (" & U & ", " & Val(eyaz.KUL.FIRMA) & ", 1, 1, 1, 0)",
            "INSERT INTO " & F & "men_yetki_user (a_userid, a_acikhesap) VALUES (" & U & ", 'Evet')",
            "INSERT INTO " & F & "kasa (a_id, a_kod, a_adi) VALUES (1, 'K1', 'Merkez Kasa')",
            "INSERT INTO " & F & "banka (a_id, a_kod, a_adi, a_tekor, a_takor, a_serkdv, a_hesgun) VALUES (1, 'B1', 'A Bankası', 2, 3, 0, 0)",
            "INSERT INTO " & F & "banka (a_id, a_kod, a_adi, a_tekor, a_takor, a_serkdv, a_hesgun) VALUES (2, 'B2', 'B Bankası', 1, 2, 0, 0)",
            "INSERT INTO " & F & "odetur (a_id, a_adi) VALUES (1, 'NAKİT')",
            "INSERT INTO " & F & "odetur (a_id, a_adi) VALUES (2, 'KREDİ KARTI TEK')",
            "INSERT INTO " & F & "odetur (a_id, a_adi) VALUES (3, 'KREDİ KARTI TAKSİT')",
            "INSERT INTO " & F & "cari (a_id, a_kod, a_adi, a_iskoran) VALUES (1, 'C1', 'PERAKENDE SATIŞ', 0)",
            "INSERT INTO " & F & "cari (a_id, a_kod, a_adi, a_iskoran) VALUES (2, 'C2', 'Ahmet Yılmaz', 0)",
            "INSERT INTO " & F & "stoktur (a_id, a_kod, a_adi, a_kiskod, a_uyar) VALUES (1, '1', 'Pideler', '1', 'Hayır')",
            "INSERT INTO " & F & "stok (a_id, a_kod, a_adi, a_birim, a_okod, a_grup1, a_sfiyat, a_sakdvor) VALUES (1, 'P1', 'Kıymalı Pide', 'Adet', '1', 'Pideler', 110, 10)",
            "INSERT INTO " & F & "stok (a_id, a_kod, a_adi, a_birim, a_okod, a_grup1, a_sfiyat, a_sakdvor) VALUES (2, 'A1', 'Ayran', 'Adet', '2', 'Pideler', 22, 10)",
            "INSERT INTO " & F & "men_mutfak (a_id, a_kod, a_adi, a_sube) VALUES (1, 'M1', 'Mutfak', 1)",
            "INSERT INTO " & F & "men_urunmutfak (a_mid, a_sid) VALUES (1, 1)",
            "INSERT INTO " & F & "men_urunmutfak (a_mid, a_sid) VALUES (1, 2)"}
            ' Each insert runs with False as the second argument and must succeed; the statement
            ' itself is the failure message, so a bad row names itself.
            Assert.True(eyaz.SQL_KOS(S, False), S)
        Next
    End Sub

    ' The order screen as ANA's "Paket Adisyon" opens it, with one pide and two ayran on a new
    ' ticket (110 + 2 × 22 = 154), picked from the product grid of the "Pideler" group.
    Private Shared Function Adisyon(Optional ByVal Cari As Long = 1, Optional ByVal CariAd As String = "PERAKENDE SATIŞ") As TORREVIA.satisH
        Dim F As New TORREVIA.satisH
        F.Label6.Tag = 1 : F.Label6.Text = "Merkez"
        F.Text = "TalriNo Paket Adisyon Modülü"
        F.GCari_Id = Cari : F.GCari_Ad = CariAd
        F.Show()
        TestDb.Bekle(100)
        ' Index 1 picks the product group, so the product grid lists that group's products.
        F.ListBox1.SelectedIndex = 1
        TestDb.Hucre_Tikla(F.DGV2, "a_adi1", 0)
        ' The first product is added at the default quantity, which the 110 inside the 154 total
        ' shows to be 1.
        F.Button1.PerformClick()
        TestDb.Hucre_Tikla(F.DGV2, "a_adi2", 0)
        F.Tb_Adet.Text = "2"
        F.Button1.PerformClick()
        Assert.Equal("154.00", F.Label15.Text)
        Return F
    End Function

    ' Presses Ac, a button that opens dialog T, and runs Islem on the dialog, which must leave it
    ' closed; what fails in it is thrown here.
    Private Shared Sub Diyalog(Of T As Form)(ByVal Ac As Button, ByVal Islem As Action(Of T))
        ' A dialog still visible after Islem turns into a failure with the message "still open",
        ' so every caller must end with a click that closes it.
        TestDb.Diyalog(Of T)(AddressOf Ac.PerformClick, Sub(D)
                                                            Islem(D)
                                                            If D.Visible Then Throw New Exception("still open")
                                                        End Sub)
    End Sub

    <Fact>
    Public Sub Tutar_Kapat_pays_the_whole_ticket_in_cash()
        Kur()
        Dim F As TORREVIA.satisH = Adisyon()
        Try
            ' The ticket number and the table id are read before paying, because the screen is
            ' disposed afterwards.
            Dim ANO As String = F.L_ANOSU.Text, MASA As String = CStr(F.SMASA.Tag)
            Diyalog(Of TORREVIA.Tutar_Kapat)(F.Button3, Sub(T)
                                                            Assert.Equal("154.00", T.Label25.Text)
                                                            ' TL_K1 and then Button1 settle the whole 154 in
                                                            ' cash, as the cash slip and cash box checked below
                                                            ' show.
                                                            T.TL_K1.PerformClick()
                                                            T.Button1.PerformClick()
                                                        End Sub)
            ' The order screen closes ("Ödeme Sonrası Pencereyi Kapat" is ticked), the lines are
            ' closed under invoice 1, and the ticket and its table are free.
            Assert.True(F.IsDisposed)
            ' Both lines close under invoice 1 with their own amounts, 110 for the pide and 44 for
            ' the two ayran, which make up the 154.
            Assert.Equal("1/1/1 - 1/4-Kapanan/1/110|1/2/1 - 1/4-Kapanan/1/44", Oku("SELECT a_adid, a_sira, a_adno, a_durum, a_fatid, a_tut FROM tbl_001_men_adskapat ORDER BY a_sira"))
            Assert.Equal("", Oku("SELECT a_sira FROM tbl_001_men_adisyon WHERE a_mid = " & MASA))
            ' The ticket's master row, found by its number, is marked 1.
            Assert.Equal("1", Oku("SELECT a_durum FROM tbl_001_men_adisyonmas WHERE a_id = " & ANO))
            ' The invoice and its lines, their stock copy and the stock they take out.
            Assert.Equal("154/14/0/1/1/A", Oku("SELECT a_tuttop, a_kdvtop, a_isktop, a_cari_id, a_ambar_id, a_ka FROM tbl_001_01_stkcmas WHERE a_tur = 10 AND a_id = 1"))
            Assert.Equal("1/1/110/10/110|2/2/22/4/44", Oku("SELECT a_stok_id, a_mik, a_brmfiy, a_kdvtut, a_tutar FROM tbl_001_01_stkcdet WHERE a_id = 1 ORDER BY a_sira"))
            ' The stock slip mirrors the invoice: one outgoing header of 154 and one outgoing line
            ' for each product.
            Assert.Equal("C/1/154|C/1/1|C/1/2", Oku("SELECT a_gc, a_id, a_tuttop FROM tbl_001_01_stkhmas") & "|" & Oku("SELECT a_gc, a_id, a_stok_id FROM tbl_001_01_stkhdet ORDER BY a_sira"))
            ' Stock out is 1 pide and 2 ayran, both overall and in warehouse 1, the user's
            ' warehouse set up in Kur.
            Assert.Equal("1|2", Oku("SELECT a_cikan FROM tbl_001_stok ORDER BY a_id"))
            Assert.Equal("1/1/1|1/2/2", Oku("SELECT a_ambar_id, a_stok_id, a_cikan FROM tbl_001_stokambar ORDER BY a_stok_id"))
            ' The customer's ledger and balance, the cash slip, the cash box and the invoice link.
            Assert.Equal("10/1/154/FATURA|29/1/154/KASA", Oku("SELECT a_tur, a_cari_id, a_mebla, a_yer FROM tbl_001_01_carihar ORDER BY a_tur"))
            ' A debit of 154 and a credit of 154 leave a balance of 0.
            Assert.Equal("154/154/0", Oku("SELECT a_bbakiye, a_abakiye, a_bakiye FROM tbl_001_cari WHERE a_id = 1"))
            Assert.Equal("29/G/1/154", Oku("SELECT a_tur, a_gc, a_kasa_id, a_mebla FROM tbl_001_01_nakitgc"))
            ' The cash box ends 154 up, marked B.
            Assert.Equal("154/B", Oku("SELECT a_bakiye, a_bakiyetur FROM tbl_001_kasa"))
            Assert.Equal("1/1/Kasa Tahsil/154", Oku("SELECT a_fid, a_sira, a_evrak, a_tutar FROM tbl_001_01_faturakapat"))
            ' No part payment is left waiting on the table.
            Assert.Equal("", Oku("SELECT a_sira FROM tbl_001_men_masa_tahsil"))
            ' No unexpected message box appeared anywhere in the flow.
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Tutar_Kapat_pays_by_a_bank_card_chosen_in_Kartlar()
        Kur()
        Dim F As TORREVIA.satisH = Adisyon()
        Try
            Diyalog(Of TORREVIA.Tutar_Kapat)(F.Button3, Sub(T)
                                                            ' The first card bank offered is bank 1, the bank
                                                            ' given to the user in Kur.
                                                            Assert.Equal("A Bankası", T.BANKA1.Text)
                                                            Diyalog(Of TORREVIA.Kartlar)(T.BANKA1, Sub(K)
                                                                                                       ' Kartlar lists both banks from Kur in id order;
                                                                                                       ' Button2 picks the second, whose name comes back
                                                                                                       ' into BANKA1.
                                                                                                       Assert.Equal("A Bankası/B Bankası", K.Button1.Text & "/" & K.Button2.Text)
                                                                                                       K.Button2.PerformClick()
                                                                                                   End Sub)
                                                            Assert.Equal("B Bankası", T.BANKA1.Text)
                                                            ' Button3 then takes the amount by card through the
                                                            ' chosen bank before Button1 confirms.
                                                            T.Button3.PerformClick()
                                                            T.Button1.PerformClick()
                                                        End Sub)
            Assert.True(F.IsDisposed)
            ' The collection goes to bank 2 as type 65, and nothing goes to the cash box.
            Assert.Equal("65/G/2/154", Oku("SELECT a_tur, a_gc, a_banka_id, a_mebla FROM tbl_001_01_nakitgc"))
            Assert.Equal("10/154|65/154", Oku("SELECT a_tur, a_mebla FROM tbl_001_01_carihar ORDER BY a_tur"))
            ' Bank 1 has no balance written, so its fields read empty, while bank 2 is 154 up.
            Assert.Equal("1//|2/154/B", Oku("SELECT a_id, a_bakiye, a_bakiyetur FROM tbl_001_banka ORDER BY a_id"))
            Assert.Equal("0", Oku("SELECT a_bakiye FROM tbl_001_cari WHERE a_id = 1"))
            ' The invoice link records bank id 2 as its reference.
            Assert.Equal("1/Banka Tahsil/2/154", Oku("SELECT a_fid, a_evrak, a_refid, a_tutar FROM tbl_001_01_faturakapat"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Tutar_Kapat_puts_the_ticket_on_the_customers_open_account()
        Kur()
        Dim F As TORREVIA.satisH = Adisyon(2, "Ahmet Yılmaz")
        Try
            Diyalog(Of TORREVIA.Tutar_Kapat)(F.Button3, Sub(T)
                                                            ' The customer passed to Adisyon is shown as the
                                                            ' account to charge.
                                                            Assert.Equal("Ahmet Yılmaz", T.LCari_Hesap.Text)
                                                            ' Button6 puts the whole 154 on the open account,
                                                            ' the right granted through a_acikhesap in Kur.
                                                            T.Button6.PerformClick()
                                                            Assert.Equal("154.00", T.LTOPLAM.Text)
                                                            T.Button1.PerformClick()
                                                        End Sub)
            Assert.True(F.IsDisposed)
            ' The whole invoice stays on the customer: nothing is collected.
            Assert.Equal("2/154", Oku("SELECT a_cari_id, a_tuttop FROM tbl_001_01_stkcmas"))
            Assert.Equal("10/2/154", Oku("SELECT a_tur, a_cari_id, a_mebla FROM tbl_001_01_carihar"))
            ' Only the invoice is booked, so customer 2 owes 154, marked B.
            Assert.Equal("154/B", Oku("SELECT a_bakiye, a_bakiyetur FROM tbl_001_cari WHERE a_id = 2"))
            Assert.Equal("", Oku("SELECT a_id FROM tbl_001_01_nakitgc"))
            ' Both ticket lines are closed against customer 2.
            Assert.Equal("2|2", Oku("SELECT a_cid FROM tbl_001_men_adskapat"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Tutar_Kapat_takes_a_part_in_cash_then_the_rest_by_card()
        Kur()
        Dim F As TORREVIA.satisH = Adisyon()
        Try
            Diyalog(Of TORREVIA.Tutar_Kapat)(F.Button3, Sub(T)
                                                            ' The 54 in cash is less than the 154 due, so
                                                            ' confirming keeps the ticket open and leaves SON at
                                                            ' ONAYLA.
                                                            T.TKASA1.Text = "54"
                                                            T.Button1.PerformClick()
                                                            Assert.Equal("ONAYLA", T.SON)
                                                        End Sub)
            ' The part waits on the ticket, which stays open.
            Assert.Equal(2, F.XGrid1.Rows.Count)
            Assert.Equal("KASA/1/54", Oku("SELECT a_turad, a_id, a_tutar FROM tbl_001_men_masa_tahsil"))
            Assert.Equal("", Oku("SELECT a_id FROM tbl_001_01_stkcmas"))
            Diyalog(Of TORREVIA.Tutar_Kapat)(F.Button3, Sub(T)
                                                            ' Reopened, the dialog shows the 54 already taken
                                                            ' and the 100 still due, that is 154 - 54.
                                                            Assert.Equal("54.00/100.00", T.Label21.Text & "/" & T.Label25.Text)
                                                            T.Button3.PerformClick()
                                                            T.Button1.PerformClick()
                                                            ' Paying the rest ends with ONAYLA_TUM, after which
                                                            ' a single invoice of 154 covers both parts.
                                                            Assert.Equal("ONAYLA_TUM", T.SON)
                                                        End Sub)
            Assert.True(F.IsDisposed)
            Assert.Equal("154", Oku("SELECT a_tuttop FROM tbl_001_01_stkcmas"))
            ' The waiting 54 is booked to cash box 1 and the 100 to bank 1.
            Assert.Equal("29/1//54|65//1/100", Oku("SELECT a_tur, a_kasa_id, a_banka_id, a_mebla FROM tbl_001_01_nakitgc ORDER BY a_tur"))
            ' The invoice is closed in two parts, in the order they were paid.
            Assert.Equal("1/Kasa Tahsil/54|2/Banka Tahsil/100", Oku("SELECT a_sira, a_evrak, a_tutar FROM tbl_001_01_faturakapat ORDER BY a_sira"))
            Assert.Equal("154/154/0", Oku("SELECT a_bbakiye, a_abakiye, a_bakiye FROM tbl_001_cari WHERE a_id = 1"))
            ' The waiting part is removed once it has been booked.
            Assert.Equal("", Oku("SELECT a_sira FROM tbl_001_men_masa_tahsil"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Tutar_Kapat_keeps_to_its_ticket_beside_another_on_the_table()
        Kur()
        Dim F As TORREVIA.satisH = Adisyon()
        Try
            ' The other ticket sits on this ticket's table and differs only by a_master_id 9.
            Dim MASA As String = CStr(F.SMASA.Tag)
            ' Another ticket (9) on the table in branch 1: an ayran, with 10 paid and waiting.
            ' Ayran is made on the spot there (a recipe of branch 1 with automatic production).
            For Each S As String In {
                "INSERT INTO tbl_001_men_masa (a_id, a_kod, a_sube) VALUES (" & MASA & ", 'P', 1)",
                "INSERT INTO tbl_001_men_adisyon (a_mid, a_sira, a_sid, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_master_id) VALUES (" & MASA & ", 3, 2, 1, 1, 1, 22, 22, 9)",
                "INSERT INTO tbl_001_men_masa_tahsil (a_masid, a_sira, a_turad, a_id, a_tutar, a_master_id) VALUES (" & MASA & ", 1, 'KASA', 1, 10, 9)",
                "INSERT INTO tbl_001_01_uagacmas (a_tur, a_id, a_kod, a_cari_id) VALUES (1, 1, 'R1', 2)",
                "INSERT INTO tbl_001_01_uagacsube (a_tur, a_id, a_subeid, a_otouret) VALUES (1, 1, 1, 1)"}
                Assert.True(eyaz.SQL_KOS(S, False), S)
            Next
            Diyalog(Of TORREVIA.Tutar_Kapat)(F.Button3, Sub(T)
                                                            ' This ticket's 154 is due, 10% off; so it stays after "Önceki Ödemeler" are deleted.
                                                            Assert.Equal("154.00", T.Label25.Text)
                                                            ' A 10% discount on 154 gives 138.60.
                                                            T.TISK1.Text = "10"
                                                            TestDb.Cevapla("Evet")
                                                            ' Label22 has no PerformClick, so its protected
                                                            ' OnClick is raised by reflection; the queued Evet
                                                            ' answers the question it asks before the earlier
                                                            ' payments are removed.
                                                            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(T.Label22, {EventArgs.Empty})
                                                            Assert.Equal("138.60", T.Label25.Text)
                                                            T.TL_K1.PerformClick()
                                                            T.Button1.PerformClick()
                                                        End Sub)
            ' The other ticket keeps its line and its payment; only this ticket's ayran is produced.
            Assert.Equal("3", Oku("SELECT a_sira FROM tbl_001_men_adisyon WHERE a_mid = " & MASA))
            Assert.Equal("9/10", Oku("SELECT a_master_id, a_tutar FROM tbl_001_men_masa_tahsil"))
            ' The production amount of 2 is this ticket's two ayran; the other ticket's one ayran
            ' is not counted.
            Assert.Equal("2", Oku("SELECT a_mebla FROM tbl_001_01_uretimgc"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Tutar_Kapat_takes_a_discount_by_rate_and_by_amount()
        Kur()
        ' Both rounds run on the same database, so invoice 1 is the discount by rate and invoice 2
        ' the discount by amount.
        For Each ORAN As Boolean In {True, False}
            Dim F As TORREVIA.satisH = Adisyon()
            Try
                Diyalog(Of TORREVIA.Tutar_Kapat)(F.Button3, Sub(T)
                                                                ' 10% of 154, or 20 off it.
                                                                T.RadioButton1.Checked = Not ORAN
                                                                T.TISK1.Text = If(ORAN, "10", "20")
                                                                ' By rate, 154 × 0.9 = 138.60; by amount, 154 - 20 =
                                                                ' 134.
                                                                Assert.Equal(If(ORAN, "138.60", "134.00"), T.Label25.Text)
                                                                T.TL_K1.PerformClick()
                                                                T.Button1.PerformClick()
                                                            End Sub)
            Finally
                F.Dispose()
            End Try
        Next
        ' Total, discount and VAT of each invoice; the discount is taken from the VAT-free amount.
        Assert.Equal("138.6/14/12.6|134/18.18/12.18", Oku("SELECT a_tuttop, a_isktop, a_kdvtop FROM tbl_001_01_stkcmas ORDER BY a_id"))
        ' Invoice 1's lines carry the 10 rate: the discount is 10 of the pide's net 100 and 4 of
        ' the ayrans' net 40, and the line totals 99 and 39.6 are 110 and 44 less 10%.
        Assert.Equal("1/10/10/99|1/10/4/39.6", Oku("SELECT a_id, a_isk, a_isktut, a_tutar FROM tbl_001_01_stkcdet WHERE a_id = 1 ORDER BY a_sira"))
        Assert.Equal("138.6|134", Oku("SELECT a_mebla FROM tbl_001_01_nakitgc ORDER BY a_id"))
        ' The two cash collections add up to 138.6 + 134 = 272.6, booked both as debit and as
        ' credit.
        Assert.Equal("272.6/272.6/0", Oku("SELECT a_bbakiye, a_abakiye, a_bakiye FROM tbl_001_cari WHERE a_id = 1"))
        Assert.Empty(TestDb.Beklenmeyen)
    End Sub

    <Fact>
    Public Sub Tutar_Kapat_refuses_more_than_is_due_and_writes_nothing_for_an_empty_amount()
        Kur()
        Dim F As TORREVIA.satisH = Adisyon()
        Try
            Diyalog(Of TORREVIA.Tutar_Kapat)(F.Button3, Sub(T)
                                                            ' 200 is more than the 154 due, so the refusal is
                                                            ' shown and the dialog stays open.
                                                            T.TKASA1.Text = "200"
                                                            TestDb.Cevapla("Tamam")
                                                            T.Button1.PerformClick()
                                                            Assert.True(T.Visible)
                                                            ' An empty amount confirms with nothing paid: SON is
                                                            ' ONAYLA and no row is written.
                                                            T.TKASA1.Text = ""
                                                            T.Button1.PerformClick()
                                                            Assert.Equal("ONAYLA", T.SON)
                                                        End Sub)
            ' Across both clicks only the one refusal message was shown.
            Assert.Equal({"Ödeme Borç Tutarından Büyük Olamaz."}, TestDb.Mesajlar.ToArray())
            Assert.Equal(2, F.XGrid1.Rows.Count)
            Assert.Equal("", Oku("SELECT a_sira FROM tbl_001_men_masa_tahsil"))
            Assert.Equal("", Oku("SELECT a_id FROM tbl_001_01_stkcmas"))
            Assert.Equal("", Oku("SELECT a_adid FROM tbl_001_men_adskapat"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Tahsilat_pays_some_lines_in_cash_then_the_rest_by_card()
        Kur()
        Dim F As TORREVIA.satisH = Adisyon()
        Try
            Dim MASA As String = CStr(F.SMASA.Tag)
            Diyalog(Of TORREVIA.tahsilat)(F.Button4, Sub(T)
                                                         ' Loading moves every line to be paid; the ayran goes back.
                                                         Assert.Equal("0/2", T.DGV1.Rows.Count & "/" & T.DGV2.Rows.Count)
                                                         T.Button9.PerformClick()
                                                         ' Ticking a_sec on the Ayran row and pressing
                                                         ' Button2 sends it back, leaving only the pide's 110
                                                         ' due.
                                                         TestDb.Hucre_Tikla(T.DGV2, "a_sec", 0)
                                                         Assert.Equal("Ayran", T.DGV2("a_adi", 0).Value)
                                                         T.Button2.PerformClick()
                                                         Assert.Equal("110.00", T.Label8.Text)
                                                         ' NAKİT, payment type 1 from Kur, is offered first.
                                                         Assert.Equal("NAKİT", T.ComboBox9.Text)
                                                         T.Button4.PerformClick()
                                                         ' Paying part of the ticket keeps the dialog open
                                                         ' for the rest.
                                                         Assert.True(T.Visible)
                                                         T.Button7.PerformClick()
                                                         T.Button1.PerformClick()
                                                         ' After Button7 and Button1 the remaining two ayran,
                                                         ' 44, are due.
                                                         Assert.Equal("44.00", T.Label8.Text)
                                                         ' Index 1 picks the second payment type, the single
                                                         ' card payment from Kur.
                                                         T.ComboBox9.SelectedIndex = 1
                                                         T.Button4.PerformClick()
                                                         Assert.True(T.SONUC)
                                                     End Sub)
            ' Paid in full, the emptied ticket's screen closes ("Ödeme Sonrası Pencereyi Kapat").
            Assert.True(F.IsDisposed)
            ' Neither this table's lines nor any row of tbl_001_men_adisyong remains.
            Assert.Equal("", Oku("SELECT a_sira FROM tbl_001_men_adisyon WHERE a_mid = " & MASA) & Oku("SELECT a_sira FROM tbl_001_men_adisyong"))
            ' One invoice per part, each with its lines closed under it.
            Assert.Equal("2/1/1|3/2/2", Oku("SELECT a_adsira, a_sid, a_fatid FROM tbl_001_men_adskapat ORDER BY a_fatid"))
            ' Invoice 2 carries a commission of 0.88, that is 2% of 44, matching the 2 in a_tekor
            ' of bank 1 in Kur; the cash invoice has none.
            Assert.Equal("1/110/K/1/1/|2/44/K/2/1/0.88", Oku("SELECT a_id, a_tuttop, a_ka, a_katur, a_kayer, a_komtut FROM tbl_001_01_stkcmas ORDER BY a_id"))
            Assert.Equal("1|2", Oku("SELECT a_cikan FROM tbl_001_stok ORDER BY a_id"))
            ' Cash to the cash box; the card to the bank, less its 2% commission.
            Assert.Equal("29/G/1//110|65/G//1/44|66/C//1/0.88", Oku("SELECT a_tur, a_gc, a_kasa_id, a_banka_id, a_mebla FROM tbl_001_01_nakitgc ORDER BY a_tur"))
            ' Each invoice is booked as type 10, and each payment under its own type: 29 for cash,
            ' 23 for the card.
            Assert.Equal("10/110|10/44|23/44|29/110", Oku("SELECT a_tur, a_mebla FROM tbl_001_01_carihar ORDER BY a_tur, a_mebla DESC"))
            Assert.Equal("154/154/0", Oku("SELECT a_bbakiye, a_abakiye, a_bakiye FROM tbl_001_cari WHERE a_id = 1"))
            Assert.Equal("110/B", Oku("SELECT a_bakiye, a_bakiyetur FROM tbl_001_kasa"))
            ' Bank 1 takes 44 in and 0.88 out, leaving 43.12.
            Assert.Equal("44/0.88/43.12", Oku("SELECT a_bbakiye, a_abakiye, a_bakiye FROM tbl_001_banka WHERE a_id = 1"))
            Assert.Empty(TestDb.Beklenmeyen)
        Finally
            F.Dispose()
        End Try
    End Sub

End Class
