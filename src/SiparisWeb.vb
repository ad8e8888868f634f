Imports eyaz.eyazdll4

''' <summary>
''' Form for web orders whose status is 'Yeni Sipariş'. It lists them and their lines from the
''' ET_SQL database, then carries a chosen order into the branch tables of the company picked in
''' ComboBox3. It also polls for new orders and hides instead of closing.
''' </summary>
Public Class SiparisWeb
    ' The bill that SiparisleriYaz opens for the order's lines, by which Mutfak_Yazdir finds them.
    Private ADISYON_NO As Long = 0
    
    ''' <summary>
    ''' Only hides the form, so Timer1 keeps polling and can show it again when new orders arrive.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Refills the order list with every order whose status is still 'Yeni Sipariş'. An order
    ''' leaves this list once SiteGuncelle or the cancel button changes its status.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim SQLCOM As String = "", DT As New DataTable
        SQLCOM = ""
        SQLCOM = "SELECT tbl_sipmas.a_id, "
        SQLCOM &= " tbl_sipmas.a_uyeid, "
        SQLCOM &= " tbl_uye.a_adi, "
        SQLCOM &= " tbl_sipmas.a_tesadsoy, "
        SQLCOM &= " tbl_sipmas.a_tarih, "
        SQLCOM &= " tbl_sipmas.a_tesadres, "
        SQLCOM &= " tbl_sipmas.a_aciklama, "
        SQLCOM &= " tbl_sipmas.a_odenecektop"
        SQLCOM &= " FROM tbl_sipmas INNER JOIN"
        SQLCOM &= " tbl_uye ON tbl_sipmas.a_uyeid = tbl_uye.a_id"
        SQLCOM &= " WHERE (tbl_sipmas.a_durum = 'Yeni Sipariş')"
        ' Columns not bound in the Load setup, such as tbl_uye.a_adi, stay in the DataTable. The
        ' cancel prompt reads that member name from the selected row.
        DT = SQL_TABLO_2005(ET_SQL, SQLCOM, "a", False, False, False, False)

        DGV1.DataSource = DT

    End Sub

    ''' <summary>
    ''' Builds both grids' columns before any data is bound. It then loads the list, the company and
    ''' branch combos, and starts the polling timer. The company combo must be filled first, because
    ''' the branch query takes its table prefix from the selected company id.
    ''' </summary>
    Private Sub SiparisWeb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim F As New Font("Arial", 10, FontStyle.Regular)
        
        DGV1.X_Kolon_Ekle("T", 0, "Sipariş No", "a_id", 50, 50, "", "", _
         0, False, True, Color.WhiteSmoke, Color.Blue, _
         DataGridViewColumnSortMode.Automatic, F)
        ' Width 0 and hidden, but still bound. X_NULN can read a_uyeid from the selected row, and
        ' SimpleButton5 uses it to tell guests (0) from members.
        DGV1.X_Kolon_Ekle("T", 1, "Id", "a_uyeid", 0, 0, "", "", _
         0, False, False, Color.WhiteSmoke, Color.Blue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV1.X_Kolon_Ekle("T", 2, "Müşteri Adı", "a_tesadsoy", 250, 250, "", "", _
         0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV1.X_Kolon_Ekle("T", 3, "Tarih", "a_tarih", 100, 100, "", "", _
         0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV1.X_Kolon_Ekle("T", 4, "Adres", "a_tesadres", 200, 200, "", "", _
         0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV1.X_Kolon_Ekle("T", 5, "Açıklama", "a_aciklama", 100, 100, "", "", _
         0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
         DataGridViewColumnSortMode.Automatic, F)
        ' Only the payable total gets a number format; the other columns show raw values.
        DGV1.X_Kolon_Ekle("T", 6, "Ödenecek Toplam", "a_odenecektop", 70, 70, "", "##,###.#0", _
             0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
             DataGridViewColumnSortMode.Automatic, F)
        '--------------------------
        DGV1.X_Tasarim_Yukle()
        '=======================
        DGV2.X_Kolon_Ekle("T", 0, "Id", "a_id", 0, 0, "", "", _
         0, False, False, Color.WhiteSmoke, Color.Blue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV2.X_Kolon_Ekle("T", 1, "sira", "a_sira", 0, 0, "", "", _
         0, False, False, Color.WhiteSmoke, Color.Blue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV2.X_Kolon_Ekle("T", 2, "urunid", "a_urunid", 0, 0, "", "", _
         0, False, False, Color.WhiteSmoke, Color.Blue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV2.X_Kolon_Ekle("T", 3, "Ürün Kodu", "a_kod", 80, 80, "", "", _
         0, True, True, Color.WhiteSmoke, Color.Blue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV2.X_Kolon_Ekle("T", 4, "Ürün Adı", "a_adi", 350, 350, "", "", _
         0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV2.X_Kolon_Ekle("T", 5, "Miktarı", "a_miktar", 100, 100, "", "", _
         0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV2.X_Kolon_Ekle("T", 6, "Fiyatı", "a_fiyat", 100, 100, "", "", _
         0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV2.X_Kolon_Ekle("T", 7, "kdv", "a_sakdvor", 0, 0, "", "", _
         0, False, False, Color.WhiteSmoke, Color.Blue, _
         DataGridViewColumnSortMode.Automatic, F)
        DGV2.X_Kolon_Ekle("T", 8, "Seçenek Adı", "a_deger1", 350, 350, "", "", _
         0, True, True, Color.WhiteSmoke, Color.DarkBlue, _
         DataGridViewColumnSortMode.Automatic, F)

        '--------------------------
        DGV2.X_Tasarim_Yukle()
        '======================
        SimpleButton1.PerformClick()

        SIRKET_YUKLE(ComboBox3)
        SUBE_YUKLE(ComboBox1, Val(ComboBox3.SelectedValue))


        ' Default poll period is 2 minutes: 2 × 60 × 1000 = 120000 ms for Timer1.Interval.
        TNsayi1.TextBox1.Text = "2"

        Timer1.Interval = Val(TNsayi1.TextBox1.Text) * 60 * 1000
        Timer1.Enabled = True

        TNsayi1.TextBox1.BorderStyle = BorderStyle.FixedSingle
        TNsayi1.TextBox1.TextAlign = HorizontalAlignment.Center
    End Sub


    ''' <summary>
    ''' Binds CB to the branch table of company Sirket. Str gives a leading space that Trim removes.
    ''' Ids shorter than three digits are zero-padded, so company 7 reads from tbl_007_sube, while
    ''' 1234 stays tbl_1234_sube. Rows are sorted by name, with a_id as value.
    ''' </summary>
    Public Sub SUBE_YUKLE(ByVal CB As ComboBox, ByVal Sirket As Long)
        Dim sqlstr As String = ""
        Dim DT As New DataTable
        Dim a As Integer = 0
        Dim tfrm As String = ""

        tfrm = ""
        tfrm = Trim(Str(Sirket))
        If Len(tfrm) < 3 Then
            tfrm = StrDup(3 - Len(tfrm), "0") & tfrm
        End If
        tfrm = "tbl_" & tfrm & "_"
        sqlstr = ""
        sqlstr = "SELECT a_id, a_adi"
        sqlstr = sqlstr & " FROM " & tfrm & "sube"
        sqlstr &= " ORDER BY a_adi"
        DT = SQL_TABLO(sqlstr, "T", False, False, False)
        CB.ValueMember = "a_id"
        CB.DisplayMember = "a_adi"
        CB.DataSource = DT


    End Sub
    ''' <summary>
    ''' Binds CB to all companies in tbl_firma, sorted by name. Their a_id becomes the prefix code
    ''' that SUBE_YUKLE and CariKontrolEt build table names from.
    ''' </summary>
    Public Sub SIRKET_YUKLE(ByVal CB As ComboBox)
        Dim sqlstr As String = ""
        Dim DT As New DataTable
        Dim a As Integer = 0

        sqlstr = ""
        sqlstr = "SELECT a_id, a_adi"
        sqlstr = sqlstr & " FROM tbl_firma"
        sqlstr = sqlstr & " ORDER BY a_adi"
        DT = SQL_TABLO(sqlstr, "T", False, False, False)
        CB.ValueMember = "a_id"
        CB.DisplayMember = "a_adi"
        CB.DataSource = DT

    End Sub
    ''' <summary>
    ''' Shows the clicked order's lines. Any error, such as no selected row, is swallowed and the
    ''' detail grid keeps its old content.
    ''' </summary>
    Private Sub DGV1_XGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_Click
        Dim SIPID As Long = 0

        Try
            SIPID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
            SIPDET_GETIR(SIPID)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the lines of order SIPID into DGV2 and totals them. Each line's product joins its
    ''' option row by the line's a_secenekid. Lines without an option still appear, with a_deger1
    ''' empty.
    ''' </summary>
    Sub SIPDET_GETIR(ByVal SIPID As Long)
        Dim SQLCOM As String = "", DT As New DataTable
        Dim TUTAR As Double = 0, TutarKdvsiz As Double = 0

        SQLCOM = ""
        SQLCOM = "SELECT tbl_sipdet.a_id, "
        SQLCOM &= " tbl_sipdet.a_sira, "
        SQLCOM &= " tbl_sipdet.a_urunid, "
        SQLCOM &= " tbl_urun.a_kod, "
        SQLCOM &= " tbl_urun.a_adi, "
        SQLCOM &= " tbl_urun.a_sakdvor, "
        SQLCOM &= " tbl_sipdet.a_miktar, "
        SQLCOM &= " tbl_sipdet.a_fiyat, "
        SQLCOM &= " tbl_urunsecenek.a_deger1"
        SQLCOM &= " FROM tbl_sipdet INNER JOIN"
        SQLCOM &= " tbl_urun ON tbl_sipdet.a_urunid = tbl_urun.a_id LEFT OUTER JOIN"
        SQLCOM &= " tbl_urunsecenek ON tbl_urun.a_id = tbl_urunsecenek.a_uid AND tbl_sipdet.a_secenekid = tbl_urunsecenek.a_sira"
        SQLCOM &= " WHERE(tbl_sipdet.a_id = " & SIPID & ")"
        DT = SQL_TABLO_2005(ET_SQL, SQLCOM, "A", False, False, False, False)
        DGV2.DataSource = DT

        If DT.Rows.Count > 0 Then
            For i As Integer = 0 To DT.Rows.Count - 1
                ' Prices are treated as VAT-inclusive, and each line's net is gross / (1 +
                ' rate/100). For example, 2 × 59 at 18% gives gross 118 and net 118 / 1.18 = 100.
                TutarKdvsiz = TutarKdvsiz + NULD(DT, i, "a_miktar") * NULD(DT, i, "a_fiyat") / (NULD(DT, i, "a_sakdvor") / 100 + 1)
                TUTAR = TUTAR + NULD(DT, i, "a_miktar") * NULD(DT, i, "a_fiyat")
            Next
        End If
        ' Label31 shows the gross total. Label30 shows the VAT share, gross minus net; in the
        ' example above that is 118 − 100 = 18.
        Label31.Text = Format(TUTAR, "##,##.#0")
        Label30.Text = Format(TUTAR - TutarKdvsiz, "##,##.#0")
    End Sub


    ''' <summary>
    ''' Accepts 1 to 10 minutes. For example, "5" sets 300000 ms. Zero, text that Val reads as 0, or
    ''' anything above 10 resets the box to 2 and the interval to 120000 ms.
    ''' </summary>
    Private Sub TNsayi1_xEYAZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TNsayi1.xEYAZ_LostFocus
        If Val(TNsayi1.TextBox1.Text) = 0 Or Val(TNsayi1.TextBox1.Text) > 10 Then
            Timer1.Interval = 120000
            TNsayi1.TextBox1.Text = 2
        Else
            Timer1.Interval = Val(TNsayi1.TextBox1.Text) * 60 * 1000
        End If
    End Sub

    ''' <summary>
    ''' Polls only while CheckBox1 is ticked. It rebinds the list on every tick and brings the
    ''' hidden form back as soon as at least one new order exists.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim SQLCOM As String = "", DT As New DataTable

        If CheckBox1.Checked = True Then
            SQLCOM = ""
            SQLCOM = "SELECT tbl_sipmas.a_id, "
            SQLCOM &= " tbl_sipmas.a_uyeid, "
            SQLCOM &= " tbl_sipmas.a_tarih, "
            SQLCOM &= " tbl_sipmas.a_saat, "
            SQLCOM &= " tbl_sipmas.a_aciklama, "
            SQLCOM &= " tbl_sipmas.a_odenecektop"
            SQLCOM &= " FROM tbl_sipmas INNER JOIN"
            SQLCOM &= " tbl_uye ON tbl_sipmas.a_uyeid = tbl_uye.a_id"
            SQLCOM &= " WHERE (tbl_sipmas.a_durum = 'Yeni Sipariş')"
            DT = SQL_TABLO_2005(ET_SQL, SQLCOM, "a", False, False, False, False)
            DGV1.DataSource = DT
            If DT.Rows.Count > 0 Then
                Me.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing is always cancelled and turned into hiding. The form instance and its timer
    ''' therefore live on for the rest of the session.
    ''' </summary>
    Private Sub SiparisWeb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the transfer panel for the selected order. It guesses the company and branch from the
    ''' order's delivery location and fills the address labels.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim DT As New DataTable, DTS As New DataTable
        Dim Sharım As Long = 0, SQLCOM As String
        Dim IlID As Long = 0, IlceID As Long = 0, MahID As Long = 0, UlkeId As Long = 0
        Try
            Sharım = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            ' With no selection, the -1 marker stops the handler before any query runs.
            Sharım = -1
        End Try
        If Sharım = -1 Then
            Exit Sub
        End If

        SQLCOM = ""
        SQLCOM = "SELECT     a_tesadsoy, a_tesadres, a_tesulke, a_tesil, a_tesilce, a_testel, a_tesceptel"
        SQLCOM &= " FROM tbl_sipmas"
        SQLCOM &= " WHERE a_id=" & Sharım

        DT = SQL_TABLO_2005(ET_SQL, SQLCOM, "T", False, False, False, False)
        If DT.Rows.Count > 0 Then
            ' The order stores country, province and district as names. VT_BILGI maps each name
            ' through the a_adi/a_id columns of its table, and Val turns the result into a number
            ' that is 0 when nothing usable comes back.
            UlkeId = Val(VT_BILGI("tbl_ulke", "a_adi", "a_id", NULA(DT, 0, "a_tesulke")))
            IlID = Val(VT_BILGI("tbl_il", "a_adi", "a_id", NULA(DT, 0, "a_tesil")))
            IlceID = Val(VT_BILGI("tbl_ilce", "a_adi", "a_id", NULA(DT, 0, "a_tesilce")))
        End If

        SQLCOM = ""
        SQLCOM = "SELECT     a_subeid, a_sirketid"
        SQLCOM &= " FROM tbl_mahalle"
        ' Country is always part of the filter. Province and district are added only when their
        ' lookup gave a non-zero id, so an unknown district widens the match to the whole
        ' province.
        SQLCOM &= " WHERE     (a_ulkeid = " & UlkeId & ") "
        If IlID <> 0 Then
            SQLCOM &= " AND (a_ilid = " & IlID & ") "
        End If
        If IlceID <> 0 Then
            SQLCOM &= " AND (a_ilceid = " & IlceID & ")"
        End If

        DTS = SQL_TABLO(SQLCOM, "T", False, False, False)
        If DTS.Rows.Count > 0 Then
            ' Only the first matching neighbourhood row decides the preselected company and
            ' branch. The user can still change both combos before confirming.
            ComboBox3.SelectedValue = CInt(NULD(DTS, 0, "a_sirketid"))
            ComboBox1.SelectedValue = CInt(NULD(DTS, 0, "a_subeid"))
        End If

        Label7.Text = NULA(DT, 0, "a_tesadres")
        Label11.Text = NULA(DT, 0, "a_tesil")
        Label10.Text = NULA(DT, 0, "a_tesilce")

        ' The confirm button in this panel runs the transfer with whatever company and branch are
        ' selected at that moment.
        GroupBox1.Visible = True


    End Sub

    ''' <summary>
    ''' Closes the transfer panel without touching the order.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Transfers the selected web order. It checks that every product exists in stock, finds or
    ''' creates a customer card, and copies that card into the chosen company. It then writes the
    ''' lines as a bill, prints to the kitchen, marks the web order as being prepared and refreshes
    ''' the list. The order of these steps matters, because each one uses the card id or the RS key
    ''' made by the one before.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Dim SQLCOM As String, DTC As New DataTable
        Dim YeniCariId As Long = 0, Masa As Long = 0, UID As Long = 0
        Dim GID As String = "", RS As Long = 0
        ' CariKontrolEt switches to the chosen company for the transfer; the working one comes back after it.
        Dim tfrm As String = KUL.tfrm, tper As String = KUL.tper

        ' RS keys this order's lines in men_adisyon (a_mid). Int of 1000000 × Rnd() + 1 lies in
        ' 1..1000000. Adding the current second (0..59) and negating gives a value from -1 down to
        ' -1000059.
        RS = CInt(Int(1000000 * Rnd() + 1))
        RS = RS + Now.Second
        RS = RS * -1

        ' Stops the transfer as soon as one line's product has no stock record, before any card or
        ' bill is written.
        UID = UrunKontrol(DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id"))

        If UID = 0 Then
            MKUTU("İnternet Ürünü ile Şube Ürünleri Birbirlerini Tutmuyor.", "T", "Uyarı")
            Exit Sub
        End If

        SQLCOM = ""
        SQLCOM = "SELECT a_id, a_adi, a_tckimlik, a_eposta, a_evtel, a_istel, a_ceptel, a_tercih, a_cinsiyet, a_dtarih, a_adres, a_ulke, a_il, a_ilce, a_nerden, a_sifre, a_oturum, "
        SQLCOM &= " a_tsetid, a_uyetur, a_uyetarihi, a_kulfiyat"
        SQLCOM &= " FROM tbl_uye"
        SQLCOM &= " WHERE(a_id = " & DGV1.X_NULN(DGV1.X_Secili_Satir, "a_uyeid") & ")"
        DTC = SQL_TABLO_2005(ET_SQL, SQLCOM, "t", False, False, False, False)

        Dim DTF As New DataTable
        ' Guest orders (a_uyeid 0) look for an existing card whose a_kod equals the order's
        ' a_fattckno, in the current company's cari table. If none matches, or the number is
        ' blank, a new card is built from the order by CariKaydet.
        If DGV1.X_NULN(DGV1.X_Secili_Satir, "a_uyeid") = 0 Then
            SQLCOM = ""
            SQLCOM = "SELECT a_fattckno"
            SQLCOM &= " FROM tbl_sipmas"
            SQLCOM &= " WHERE a_id=" & DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
            DTF = SQL_TABLO_2005(ET_SQL, SQLCOM, "Y", False, False, False, False)
            If NULA(DTF, 0, "a_fattckno") <> "" Then
                SQLCOM = "SELECT a_id, a_kod, a_adi, a_mahid, a_aadi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_vn, a_vd, a_barkod, a_fulke, a_fistel1, a_fistel2, a_fgsm, a_fgsm2, a_ack"
                SQLCOM &= " FROM " & KUL.tfrm & "cari"
                SQLCOM &= " WHERE(a_kod = '" & TirnakKoru(NULA(DTF, 0, "a_fattckno")) & "')"
                DTF = SQL_TABLO(SQLCOM, "T", False, False, False)
                If DTF.Rows.Count > 0 Then
                    YeniCariId = NULD(DTF, 0, "a_id")
                Else
                    YeniCariId = CariKaydet(DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id"))
                End If
            Else
                YeniCariId = CariKaydet(DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id"))
            End If

        Else
            ' For members, tbl_uye.a_tsetid holds the card id made for them earlier. 0 means no
            ' card yet, so CariKaydet creates one and stores its id there.
            If NULD(DTC, 0, "a_tsetid") = 0 Then
                YeniCariId = CariKaydet(DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id"))
            Else
                YeniCariId = NULD(DTC, 0, "a_tsetid")
            End If
        End If

        ' The returned id belongs to the chosen company's cari table. From this call until the
        ' prefixes are restored, AdresGuncelle, SiparisleriYaz and MutfagaYazdir all write to that
        ' company's tables.
        Masa = CariKontrolEt(YeniCariId)

        ' Overwrites the copied card's contact and address fields with this order's delivery
        ' details.
        AdresGuncelle(DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id"), Masa)

        ' RS is passed as the table id, and the new card id is passed as CID.
        SiparisleriYaz(DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id"), Masa, RS)

        ' Here the card id travels as the Cari argument, with the fixed name "Masa".
        MutfagaYazdir(RS, "Masa", Masa)
        KUL.tfrm = tfrm : KUL.tper = tper

        ' Moves the web order to 'Siparişler Hazırlanıyor', which drops it from the 'Yeni Sipariş'
        ' list reloaded just after.
        SiteGuncelle(DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id"))

        GroupBox1.Visible = False

        MKUTU("Sipariş Alındı", "T", "Bilgi")

        SimpleButton1.PerformClick()
    End Sub

#Region "Siparişleri Aktar"
    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function TirnakKoru(ByVal Deger As String) As String
        Return Replace(Deger, "'", "''")
    End Function
    ''' <summary>
    ''' Returns 1 only when order SIPID has at least one line and every line's a_tsetid finds a
    ''' record in the current company's stok table. An empty order or the first missing product
    ''' gives 0.
    ''' </summary>
    Private Function UrunKontrol(ByVal SIPID As Long)
        Dim DT As New DataTable, DTB As New DataTable
        Dim PRODID As Long = 0
        Dim SQLCOM As String = ""
        UrunKontrol = 0
        SQLCOM = ""
        SQLCOM = "SELECT tbl_sipdet.a_id, "
        SQLCOM &= " tbl_sipdet.a_sira, "
        SQLCOM &= " tbl_sipdet.a_urunid, "
        SQLCOM &= " tbl_urun.a_tsetid,"
        SQLCOM &= " tbl_urun.a_kod, "
        SQLCOM &= " tbl_urun.a_adi, "
        SQLCOM &= " tbl_urun.a_sakdvor, "
        SQLCOM &= " tbl_sipdet.a_miktar, "
        SQLCOM &= " tbl_sipdet.a_fiyat, "
        SQLCOM &= " tbl_urunsecenek.a_deger1"
        SQLCOM &= " FROM tbl_sipdet INNER JOIN"
        SQLCOM &= " tbl_urun ON tbl_sipdet.a_urunid = tbl_urun.a_id LEFT OUTER JOIN"
        SQLCOM &= " tbl_urunsecenek ON tbl_urun.a_id = tbl_urunsecenek.a_uid AND tbl_sipdet.a_secenekid = tbl_urunsecenek.a_sira"
        SQLCOM &= " WHERE(tbl_sipdet.a_id = " & SIPID & ")"
        DT = SQL_TABLO_2005(ET_SQL, SQLCOM, "A", False, False, False, False)
        If DT.Rows.Count > 0 Then
            For i As Integer = 0 To DT.Rows.Count - 1
                PRODID = Val(VT_BILGI(KUL.tfrm & "stok", "a_id", "a_id", NULD(DT, i, "a_tsetid")))
                If PRODID = 0 Then
                    UrunKontrol = 0
                    Exit Function
                End If
            Next
        Else
            UrunKontrol = 0
            Exit Function
        End If
        UrunKontrol = 1
    End Function
    ''' <summary>
    ''' Maps card GelenID, read from the current company's cari table, to a card in the company
    ''' selected in ComboBox3. It switches KUL.tfrm and KUL.tper to that company's prefixes and
    ''' leaves them switched. It reuses a card with the same a_kod and a_adi. Otherwise it inserts a
    ''' copy under a fresh id, and returns 0 if that insert fails.
    ''' </summary>
    Private Function CariKontrolEt(ByVal GelenID As Long)
        Dim SQLCOM As String
        Dim tfrm As String, tper As String, tfirmakodu As String
        Dim DTW As New DataTable
        Dim DTS As New DataTable
        SQLCOM = ""
        Dim DT As New DataTable
        Dim PEriodDB As Long = 0, NewID As Long = 0

        CariKontrolEt = 0

        SQLCOM = "SELECT a_id, a_kod, a_adi, a_mahid, a_aadi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_vn, a_vd, a_barkod, a_fulke, a_fistel1, a_fistel2, a_fgsm, a_fgsm2, a_ack"
        SQLCOM &= " FROM " & KUL.tfrm & "cari"
        SQLCOM &= " WHERE(a_id = " & GelenID & ")"
        ' Read before the prefix switch, so this is the source card.
        DTW = SQL_TABLO(SQLCOM, "T", False, False, False)

        tfrm = "" : tper = "" : tfirmakodu = ""


        tfrm = KUL.tfrm
        tper = KUL.tper

        tfirmakodu = ""
        ' Same zero-padding as SUBE_YUKLE. Company 7 gives tbl_007_ for cards and tbl_007_01_ for
        ' KUL.tper.
        tfirmakodu = Trim(ComboBox3.SelectedValue)
        If Len(tfirmakodu) < 3 Then
            tfirmakodu = StrDup(3 - Len(tfirmakodu), "0") & tfirmakodu
        End If
        KUL.tfrm = "tbl_" & tfirmakodu & "_"
        KUL.tper = "tbl_" & tfirmakodu & "_01_"
        SQLCOM = "SELECT a_id, a_kod, a_adi, a_mahid, a_aadi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_vn, a_vd, a_barkod, a_fulke, a_fistel1, a_fistel2, a_fgsm, a_fgsm2, a_ack"
        SQLCOM &= " FROM " & KUL.tfrm & "cari"
        SQLCOM &= " WHERE(a_kod = '" & TirnakKoru(NULA(DTW, 0, "a_kod")) & "')"
        DTS = SQL_TABLO(SQLCOM, "T", False, False, False)

        ' No card with this code gets a new copy. A code match leads to GIRISDEGIL, which still
        ' compares names.
        If DTS.Rows.Count = 0 Then
            GoTo GIRIS
        Else
            GoTo GIRISDEGIL
        End If
' The next card id comes from the KART row of maxid. For example, a_max 41 gives id 42, and 42 is
' written back before the insert.
GIRIS:
        SQLCOM = ""
        SQLCOM &= " SELECT a_id, a_tur, a_max"
        SQLCOM &= " FROM " & KUL.tfrm & "maxid"
        SQLCOM &= " WHERE (a_tur = 'KART') AND (a_id = 1)"
        DT = SQL_TABLO(SQLCOM, "CARI", False, False, False)

        PEriodDB = NULN(DT, 0, "a_max") + 1
        NewID = PEriodDB

        SQLCOM = ""
        SQLCOM = "UPDATE " & KUL.tfrm & "maxid"
        SQLCOM &= " SET"
        SQLCOM &= " a_max    = " & PEriodDB & " "
        SQLCOM &= " WHERE (a_tur = 'KART') AND (a_id = 1)"
        ' The result of the counter update is not checked; the insert runs either way.
        If SQL_KOS(SQLCOM, 0) = True Then
        End If

        SQLCOM = ""
        SQLCOM = "INSERT INTO " & KUL.tfrm & "cari "
        SQLCOM &= " ("
        SQLCOM &= " a_id, a_kod, a_adi, a_mahid, a_aadi, a_ilgili, a_unvan1, a_unvan2, "
        SQLCOM &= " a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, "
        SQLCOM &= " a_femail, a_fweb, a_vn, a_vd, a_barkod, a_fulke, "
        SQLCOM &= " a_fistel1, a_fistel2, a_fgsm2, a_ack"
        SQLCOM &= " )"
        SQLCOM &= " VALUES "
        SQLCOM &= " ( "
        SQLCOM &= " " & PEriodDB & ", "                                                 'a_id
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_kod")) & "', "                                  'a_kod
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_adi")) & "', "                                  'a_adi
        SQLCOM &= " " & NULN(DTW, 0, "a_mahid") & ", "                                         'a_mahid
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_aadi")) & "', "                                 'a_aadi
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_ilgili")) & "', "                               'a_ilgili
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_unvan1")) & "', "                               'a_unvan1
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_unvan2")) & "', "                               'a_unvan2
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fadres1")) & "', "                              'a_fadres1
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fadres2")) & "', "                              'a_fadres2
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fadres3")) & "', "                              'a_fadres3
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_ftel")) & "', "                                 'a_ftel
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_ffax")) & "', "                                 'a_ffax
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fgsm")) & "', "                                 'a_fgsm
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fsehir")) & "', "                               'a_fsehir
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_femail")) & "', "                               'a_femail
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fweb")) & "', "                                 'a_fweb
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_vn")) & "', "                                   'a_vn
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_vd")) & "', "                                   'a_vd
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_barkod")) & "', "                               'a_barkod
        SQLCOM &= " " & NULN(DTW, 0, "a_fulke") & ", "                                         'a_fulke
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fistel1")) & "', "                              'a_fistel1
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fistel2")) & "', "                              'a_fistel2
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_fgsm2")) & "', "                                'a_fgsm2
        SQLCOM &= " '" & TirnakKoru(NULA(DTW, 0, "a_ack")) & "' "                                   'a_ack
        SQLCOM &= " ) "
        ' Returns the new id only when the insert succeeds; otherwise the result stays 0.
        If SQL_KOS(SQLCOM, 0) = True Then
            CariKontrolEt = PEriodDB
        End If
        Exit Function
GIRISDEGIL:
        ' Same code and same name reuses the found card. Same code but a different name falls back
        ' to GIRIS and inserts another card with that code.
        If NULA(DTW, 0, "a_adi") = NULA(DTS, 0, "a_adi") Then
            'Kart bulundu onun kodu gönderiliyor.
            CariKontrolEt = NULN(DTS, 0, "a_id")
        Else
            GoTo GIRIS
        End If
    End Function
    ''' <summary>
    ''' Writes order SIPID's lines as men_adisyon rows under key RS for card CID and the branch in
    ''' ComboBox1. It opens a bill with Genel.Adisyon_Fisleri first and then links every new line to
    ''' it. It runs with KUL.tfrm already switched to the chosen company.
    ''' </summary>
    Private Sub SiparisleriYaz(ByVal SIPID As Long, ByVal CID As Long, ByVal RS As Long)
        Dim DT As New DataTable
        Dim EN As Long = 0, DBOYUT As Long = 0
        Dim SQLCOM As String

        SQLCOM = ""
        SQLCOM = "SELECT  MAX(a_sira) AS EB"
        SQLCOM &= " FROM " & KUL.tfrm & "men_adisyon"
        SQLCOM &= " WHERE(a_mid = " & Val(RS) & ")"
        DT = SQL_TABLO(SQLCOM, "V", False, False, False)
        ' Line numbers continue after the highest a_sira already stored for RS. For a fresh RS,
        ' MAX returns NULL, and the first line gets 1 if NULN reads that NULL as 0.
        EN = NULN(DT, 0, "EB") + 1
        ' The order's lines go on a bill of their own, as the other ways of taking an order do.
        Dim FIS As New Genel.Adisyon_Fisleri
        FIS.Kayit_Masa_Id = RS
        FIS.Kayit_Sube_Id = Val(ComboBox1.SelectedValue)
        FIS.Kayit_Cari_Id = CID
        ' Ekle runs before any line is inserted, so ADISYON_NO is set when the final update links
        ' the lines.
        ADISYON_NO = FIS.Ekle()
        'SIPARİŞ DETAY BİLGİLERİ ALINIYOR
        SQLCOM = ""
        SQLCOM = "SELECT tbl_sipdet.a_id, "
        SQLCOM &= " tbl_sipdet.a_sira, "
        SQLCOM &= " tbl_sipdet.a_urunid, "
        SQLCOM &= " tbl_urun.a_tsetid, "
        SQLCOM &= " tbl_sipdet.a_miktar, "
        SQLCOM &= " tbl_sipdet.a_fiyat, "
        SQLCOM &= " tbl_urunsecenek.a_deger1"
        SQLCOM &= " FROM tbl_sipdet INNER JOIN"
        SQLCOM &= " tbl_urun ON tbl_sipdet.a_urunid = tbl_urun.a_id LEFT OUTER JOIN"
        SQLCOM &= " tbl_urunsecenek ON tbl_urun.a_id = tbl_urunsecenek.a_uid AND tbl_sipdet.a_secenekid = tbl_urunsecenek.a_sira"
        SQLCOM &= " WHERE(tbl_sipdet.a_id = " & SIPID & ")"
        DT = SQL_TABLO_2005(ET_SQL, SQLCOM, "A", False, False, False, False)
        For i As Integer = 0 To DT.Rows.Count - 1
            ' Looks up which kitchen serves this stock item in the selected branch. The result is
            ' stored in a_mutfakid.
            DBOYUT = Genel.MUTFAK_BUL(NULD(DT, i, "a_tsetid"), ComboBox1.SelectedValue)
            SQLCOM = ""
            SQLCOM = "INSERT INTO " & KUL.tfrm & "men_adisyon"
            SQLCOM &= " (a_yildiz, a_mid, a_sira, a_sid, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid,  a_durum, a_yer, a_cid, a_subeid, a_mutfakid)"
            SQLCOM &= " VALUES ("
            ' Every new line starts with '*'. MutfagaYazdir blanks a_yildiz for all of RS after
            ' printing.
            SQLCOM &= " '*', "                                                            'a_yildiz
            SQLCOM &= " " & RS & ", "                                             'a_mid
            SQLCOM &= " " & EN + i & ", "                                             'a_sira
            SQLCOM &= " " & NULD(DT, i, "a_tsetid") & ", "                                           'a_sid
            ' Quantity goes into both a_adet and a_mik, with portion fixed at 1. The line total is
            ' quantity × price; for example, 3 × 12.5 gives a_tut 37.5.
            SQLCOM &= " " & NULD(DT, i, "a_miktar") & ", 1, "                                        'a_adet, a_porsiyon
            SQLCOM &= " " & NULD(DT, i, "a_miktar") & ", "                                            'a_mik
            SQLCOM &= " " & NULD(DT, i, "a_fiyat") & ", "                                                      'a_brf
            SQLCOM &= " " & NULD(DT, i, "a_miktar") * NULD(DT, i, "a_fiyat") & ", "                                      'a_tut
            SQLCOM &= " '" & TTAR.TR2UK(TTAR.TARIH()) & "', "                                                'a_tarih
            SQLCOM &= " '" & Now.ToLongTimeString & "', "                               'a_saat
            SQLCOM &= " " & Val(KUL.KOD) & ","                                             'a_userid
            SQLCOM &= " '0-Bekleyen',"                                                      'a_durum
            SQLCOM &= " 'İnternet Paket Adisyon',"                                                      'a_yer
            SQLCOM &= " " & CID & ", "                                                      'a_cid
            SQLCOM &= " " & ComboBox1.SelectedValue & ", "
            SQLCOM &= " " & DBOYUT & " "
            SQLCOM &= " )"

            SQL_KOS(SQLCOM, False)
        Next
        ' Attaches only the lines of RS that have no bill yet to ADISYON_NO. The values travel as
        ' parameters @p0 and @p1.
        SQL_KOS("UPDATE " & KUL.tfrm & "men_adisyon SET a_master_id = @p0 WHERE (a_mid = @p1) AND (a_master_id IS NULL)", False, New Object() {ADISYON_NO, RS})
    End Sub
    ''' <summary>
    ''' Prints the lines of MasaTag through Genel.Mutfak_Yazdir for bill ADISYON_NO. It then blanks
    ''' a_yildiz on every line of that key. The print runs first, so it still sees the lines as
    ''' written.
    ''' </summary>
    Private Sub MutfagaYazdir(ByVal MasaTag As Long, ByVal MasaAdi As String, ByVal Cari As Long)
        Genel.Mutfak_Yazdir(Val(MasaTag), MasaAdi, Val(Cari), ADISYON_NO)
        Dim SQLCOM As String = ""
        SQLCOM = "UPDATE " & KUL.tfrm & "men_adisyon"
        SQLCOM &= " SET "
        SQLCOM &= " a_yildiz = ''"
        SQLCOM &= " WHERE (a_mid = " & Val(MasaTag) & ")"

        SQL_KOS(SQLCOM, False)

    End Sub
    ''' <summary>
    ''' Sets the web order's status to 'Siparişler Hazırlanıyor' in the ET_SQL database.
    ''' </summary>
    Private Sub SiteGuncelle(ByVal SIPID As Integer)
        Dim SQLCOM As String = ""
        SQLCOM = "Update tbl_sipmas"
        SQLCOM &= " SET "
        SQLCOM &= " a_durum = 'Siparişler Hazırlanıyor'"
        SQLCOM &= " WHERE(a_id = " & SIPID & ")"
        SQL_KOS_2005(ET_SQL, SQLCOM, False)

    End Sub
    ''' <summary>
    ''' After a yes answer, sets the selected order's status to 'Sipariş İptal Edildi' and reports
    ''' success or failure. The list is reloaded whatever the answer, so a cancelled order
    ''' disappears from it.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Dim SCEV As Boolean, SQLCOM As String
        If MKUTU(DGV1.X_NULA(DGV1.X_Secili_Satir, "a_adi") & " İsimli üyenin siparişini iptal etmek istiyormusunuz?", "HE", "Uyarı") = XL_Evet Then

            SQLCOM = ""
            SQLCOM = "Update tbl_sipmas"
            SQLCOM &= " SET "
            SQLCOM &= " a_durum = 'Sipariş İptal Edildi'"
            SQLCOM &= " WHERE(a_id = " & DGV1.X_NULD(DGV1.X_Secili_Satir, "a_id") & ")"
            SCEV = SQL_KOS_2005(ET_SQL, SQLCOM, False)
            If SCEV = True Then
                MKUTU("Sipariş İptal Edildi", "T", "Bilgi")
            Else
                MKUTU("Sipariş İptal Edilemedi", "T", "Uyarı")
            End If
        End If
        SimpleButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Creates a card in the current company's cari table from the delivery details of web order
    ''' UID. It returns the new id, or 0 when the order is missing or the insert fails. The id comes
    ''' from the same KART counter as CariKontrolEt.
    ''' </summary>
    Private Function CariKaydet(ByVal UID As Long)
        Dim SQLCOM As String, PEriodDB As Long = 0, NewID As Long = 0
        CariKaydet = 0
        Dim DTB As New DataTable
        Dim DTC As New DataTable
        SQLCOM = ""
        SQLCOM = "SELECT a_tesadsoy, a_tesadres, a_tesulke, a_tesil, a_tesilce, a_testel, a_tesceptel, a_fattckno , a_uyeid"
        SQLCOM &= " FROM tbl_sipmas"
        SQLCOM &= " WHERE a_id=" & UID
        DTB = SQL_TABLO_2005(ET_SQL, SQLCOM, "t", False, False, False, False)
        If DTB.Rows.Count = 0 Then
            Exit Function
        End If

        SQLCOM = ""
        SQLCOM &= " SELECT a_id, a_tur, a_max"
        SQLCOM &= " FROM " & KUL.tfrm & "maxid"
        SQLCOM &= " WHERE (a_tur = 'KART') AND (a_id = 1)"
        DTC = SQL_TABLO(SQLCOM, "CARI", False, False, False)

        PEriodDB = NULN(DTC, 0, "a_max") + 1
        NewID = PEriodDB

        SQLCOM = ""
        SQLCOM = "UPDATE " & KUL.tfrm & "maxid"
        SQLCOM &= " SET"
        SQLCOM &= " a_max    = " & PEriodDB & " "
        SQLCOM &= " WHERE (a_tur = 'KART') AND (a_id = 1)"
        If SQL_KOS(SQLCOM, 0) = True Then
        End If

        SQLCOM = ""
        SQLCOM = "INSERT INTO " & KUL.tfrm & "cari "
        SQLCOM &= " ("
        SQLCOM &= " a_id, a_kod, a_adi,   "
        SQLCOM &= " a_fadres1,  a_ftel,  a_fgsm, a_fsehir, "
        SQLCOM &= " a_femail,a_fulke, "
        SQLCOM &= " a_fistel1"
        SQLCOM &= " )"
        SQLCOM &= " VALUES "
        SQLCOM &= " ( "
        SQLCOM &= " " & PEriodDB & ", "            'a_id
        ' A non-empty a_fattckno becomes the card code. Otherwise the code is INT- plus the new
        ' id, for example INT-42.
        If NULA(DTB, 0, "a_fattckno") <> "" Then
            SQLCOM &= " '" & TirnakKoru(NULA(DTB, 0, "a_fattckno")) & "', "                                'a_kod
        Else
            SQLCOM &= " 'INT-" & PEriodDB & "', "                                            'a_kod
        End If
        SQLCOM &= " '" & TirnakKoru(NULA(DTB, 0, "a_tesadsoy")) & "', "             'a_adi
        SQLCOM &= " '" & TirnakKoru(NULA(DTB, 0, "a_tesadres")) & "', "             'a_fadres1
        SQLCOM &= " '" & TirnakKoru(NULA(DTB, 0, "a_testel")) & "', "               'a_ftel
        SQLCOM &= " '" & TirnakKoru(NULA(DTB, 0, "a_tesceptel")) & "', "            'a_fgsm
        SQLCOM &= " '" & TirnakKoru(NULA(DTB, 0, "a_tesil")) & "', "                'a_fsehir
        SQLCOM &= " '" & TirnakKoru(NULA(DTB, 0, "a_eposta")) & "', "               'a_femail
        SQLCOM &= " " & NULN(DTB, 0, "a_tesulke") & ", "                           'a_fulke
        SQLCOM &= " '" & TirnakKoru(NULA(DTB, 0, "a_testel")) & "'"                 'a_fistel1
        SQLCOM &= " ) "
        ' After a successful insert, the new id is written to the member's a_tsetid. Later orders
        ' from the same member then reuse this card in SimpleButton5.
        If SQL_KOS(SQLCOM, 0) = True Then
            SQLCOM = ""
            SQLCOM = "Update tbl_uye"
            SQLCOM &= " SET a_tsetid =" & PEriodDB & ""
            SQLCOM &= " WHERE(a_id = " & NULD(DTB, 0, "a_uyeid") & ")"
            SQL_KOS(ET_SQL, SQLCOM, False)
            CariKaydet = PEriodDB
        Else
            CariKaydet = 0
        End If


    End Function

    ''' <summary>
    ''' Overwrites the phones, name, country, city and address of card YID with those of web order
    ''' SIPID. It updates KUL.tfrm's cari table, which at the time of the call is the chosen
    ''' company's.
    ''' </summary>
    Private Sub AdresGuncelle(ByVal SIPID As Integer, ByVal YID As Long)
        Dim DT As New DataTable
        Dim SQLCOM As String, DTB As New DataTable
        Dim ULKEID As Long = 0, ILID As Long = 0, ILCEID As Long = 0
        SQLCOM = ""
        SQLCOM = "SELECT a_tesadsoy, a_tesadres, a_tesulke, a_tesil, a_tesilce, a_testel, a_tesceptel, a_fattckno , a_uyeid"
        SQLCOM &= " FROM tbl_sipmas"
        SQLCOM &= " WHERE a_id=" & SIPID
        DT = SQL_TABLO_2005(ET_SQL, SQLCOM, "t", False, False, False, False)
        If DT.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Country and province names become numeric ids through VT_BILGI. Card fields a_fulke and
        ' a_fsehir are written as numbers here.
        ULKEID = Val(VT_BILGI("tbl_ulke", "a_adi", "a_id", NULA(DT, 0, "a_tesulke")))
        ILID = Val(VT_BILGI("tbl_il", "a_adi", "a_id", NULA(DT, 0, "a_tesil")))
        ILCEID = Val(VT_BILGI("tbl_ilce", "a_adi", "a_id", NULA(DT, 0, "a_tesilce")))

        SQLCOM = ""
        SQLCOM = "UPDATE " & KUL.tfrm & "cari"
        SQLCOM &= " SET"
        SQLCOM &= " a_ftel    = '" & TirnakKoru(NULA(DT, 0, "a_testel")) & "', "
        SQLCOM &= " a_fgsm    = '" & TirnakKoru(NULA(DT, 0, "a_tesceptel")) & "', "
        SQLCOM &= " a_adi     = '" & TirnakKoru(NULA(DT, 0, "a_tesadsoy")) & "', "
        SQLCOM &= " a_fulke   = " & ULKEID & ", "
        SQLCOM &= " a_fsehir  = " & ILID & ", "
        SQLCOM &= " a_fadres1 = '" & TirnakKoru(NULA(DT, 0, "a_tesadres")) & "' "
        SQLCOM &= " WHERE a_id = " & YID & ""

        SQL_KOS(SQLCOM, False)

    End Sub

#End Region

End Class
